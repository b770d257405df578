Imports System.IO.Ports
Imports Microsoft.VisualBasic.ControlChars
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Voids the current sale. Each pass of the loop reloads the sales table, deletes its current
    ''' line and puts that line's stock back, until the table is empty. The entry fields, option
    ''' images, totals, logo, pole display and table link are then reset. The manager password is
    ''' needed only when a tip receipt footer is pending and tendering has not started.
    ''' </summary>
    Public Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Press effect: the button drops one pixel, is held for Pause(0.04), then moves back,
        ' before any work starts.
        Button7.Top = Button7.Top + 1
        Pause(0.04)
        Button7.Top = Button7.Top - 1

        ' The password branch runs only when TipReceiptFooterVar is True and Tendering is False.
        ' Every other case, including a void during tendering, goes to the Else branch and voids
        ' without a check.
        If (TipReceiptFooterVar = True) And (Tendering = False) Then

            ' The read below uses SQLConnectionString, SqlCommandString and TableString as they
            ' stand after this call, so it has to come first.
            OpenSetupNT()

            Dim conn12 As SQLite.SQLiteConnection
            Dim cmd10 As SQLite.SQLiteCommand
            Dim reader6 As SQLite.SQLiteDataReader
            Dim managepasscheck As Boolean

            conn12 = New SQLite.SQLiteConnection(SQLConnectionString)
            cmd10 = New SQLite.SQLiteCommand(SqlCommandString, conn12)

            conn12.Open()

            reader6 = cmd10.ExecuteReader()

            Dim dttb3 As DataTable
            dttb3 = New DataTable(TableString)
            dttb3.Load(reader6)

            ' Loading the table into BindingSource1 makes its first row Current, so the password
            ' comes from the first setup row.
            BindingSource1.DataSource = dttb3

            Dim row3 As DataRowView = BindingSource1.Current

            ' The stored manager password must equal LogIn exactly. On any mismatch
            ' managepasscheck keeps its default False and the void is refused below.
            If row3.Row.Item("managerpass") = LogIn Then
                managepasscheck = True
            End If

            reader6.Close()
            conn12.Close()

            If managepasscheck = True Then
                CnclChck = False
                creprint = False
                Dim SalesEmpty As Boolean
                Dim DeletedItemID As String

                Dim Qty As Single
                Dim ItemNO As Integer

                ' Clears the discount and puts the Discount button's label, colour and image back,
                ' so the next sale starts with no discount.
                dscnt = "0"
                Button11.Text = "Discount"
                Button11.ForeColor = Color.White
                Button11.BackgroundImage = PictureBox3.Image

                SalesEmpty = False
                '''''''''''''''start loop to delete each record.
                Do Until SalesEmpty = True

                    ' The table is queried again on every pass, because the previous pass deleted
                    ' a row and Current must point to a line that still exists.
                    OpenSalesGrid()

                    Dim conn As SQLite.SQLiteConnection
                    Dim cmd As SQLite.SQLiteCommand
                    Dim reader As SQLite.SQLiteDataReader

                    conn = New SQLite.SQLiteConnection(SQLConnectionString)
                    cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)
                    conn.Open()
                    reader = cmd.ExecuteReader()

                    Dim dttb As DataTable
                    dttb = New DataTable(TableString)
                    dttb.Load(reader)

                    BindingSource1.DataSource = dttb

                    Dim row As DataRowView = BindingSource1.Current

                    ' Count is checked before the row's fields are read. On an empty table the row
                    ' is never used and the loop ends.
                    If BindingSource1.Count > 0 Then

                        DeletedItemID = row.Row.Item("itemid")
                        Qty = row.Row.Item("qty")

                        ItemNO = row.Row.Item("ItemNo")
                        ' The line is deleted by its ItemNo. DeletedItemID and Qty are read first so the
                        ' stock can be restored after the row is gone.
                        Dim command4 = New SQLite.SQLiteCommand("DELETE FROM " & TableString & " WHERE ItemNo = @ItemNo", conn)
                        command4.Parameters.AddWithValue("@ItemNo", ItemNO)
                        command4.ExecuteNonQuery()

                        SalesEmpty = False
                    Else
                        SalesEmpty = True
                    End If

                    reader.Close()
                    conn.Close()
                    ' Stock goes back only for a line that was just deleted, and only when the
                    ' sale was not loaded from a table (FromTable). Table orders are deleted
                    ' without restocking.
                    If SalesEmpty = False And FromTable = False Then

                        OpenInventory()

                        conn = New SQLite.SQLiteConnection(SQLConnectionString)
                        cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)
                        conn.Open()

                        ' Qty is added back only to the inventory row whose dtq is 0. Custom items
                        ' from Button9_Click are saved with dtq 1, so this update never restocks
                        ' them.
                        Dim command7 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET stock = stock + @stock WHERE itemid = @itemid and dtq = @dtq", conn)
                        command7.Parameters.AddWithValue("@stock", Qty)
                        command7.Parameters.AddWithValue("@itemid", DeletedItemID)
                        command7.Parameters.AddWithValue("@dtq", 0)
                        command7.ExecuteNonQuery()
                        conn.Close()

                        '''recipe stock
                        OpenRecipeDeductions()

                        conn = New SQLite.SQLiteConnection(SQLConnectionString)
                        ' Recipe rows are matched on the trimmed, upper-cased item id, the same
                        ' form Button9_Click uses when it stores item ids.
                        cmd = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE MainItem = @MainItem", conn)
                        cmd.Parameters.AddWithValue("@MainItem", Trim(UCase(DeletedItemID)))

                        Dim ingredient As String = ""
                        Dim qtyy As String = ""
                        Dim seperateIngredient() As String
                        Dim seperateQty() As String
                        conn.Open()
                        reader = cmd.ExecuteReader()

                        ' All recipe rows are joined into two parallel "~"-separated strings. For
                        ' example, rows (FLOUR, 0.2) and (EGG, 2) give "FLOUR~EGG" and "0.2~2".
                        ' Ingredient names and quantities must not contain "~", or the two arrays
                        ' fall out of step after the split.
                        Do While reader.Read
                            If Trim(ingredient) = "" Then
                                ingredient = reader.Item("RecipeIngredient")
                                qtyy = reader.Item("Qty")
                            Else
                                ingredient = ingredient & "~" & reader.Item("RecipeIngredient")
                                qtyy = qtyy & "~" & reader.Item("Qty")
                            End If
                        Loop

                        reader.Close()

                        If Trim(ingredient) <> "" Then
                            seperateIngredient = Trim(ingredient).Split("~"c)
                            seperateQty = Trim(qtyy).Split("~"c)
                            ' Each ingredient gets back the sold quantity times its recipe
                            ' quantity. For example, Qty 3 with a recipe quantity of 0.2 adds 0.6
                            ' to that ingredient's stock.
                            For i = 0 To UBound(seperateIngredient)
                                ' This switches TableString back to inventory for the UPDATE text.
                                ' The statement still runs on conn, which was opened for the
                                ' recipe read.
                                OpenInventory()

                                Dim command8 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET  stock = stock + @stock WHERE itemID = @itemID", conn)

                                command8.Parameters.AddWithValue("@stock", Qty * (seperateQty(i)))

                                command8.Parameters.AddWithValue("@itemID", seperateIngredient(i))
                                ' An ingredient whose update fails is skipped silently, so the
                                ' other ingredients and the remaining sale lines are still
                                ' restocked.
                                Try
                                    command8.ExecuteNonQuery()
                                Catch ex As Exception

                                End Try
                            Next
                        End If

                        conn.Close()
                        '''''''end recipe stock
                    End If

                Loop

                ' The loop ends only once the sales table is empty, so the screen state below is
                ' reset after every line is gone.
                k = 0
                Text1.Text = ""
                Text7.Text = "1"
                Text6.Text = ""

                ' Check 3 is shown unticked and option 1 selected, with options 2 to 4 cleared,
                ' matching the state at the start of a sale.
                ImgChk3.Visible = False
                ImgUnChk3.Visible = True
                ImgOpt1.Visible = True
                ImgUnOpt1.Visible = False
                ImgOpt2.Visible = False
                ImgUnOpt2.Visible = True
                ImgOpt3.Visible = False
                ImgUnOpt3.Visible = True
                ImgOpt4.Visible = False
                ImgUnOpt4.Visible = True

                t22 = 0
                t44 = 0
                t88 = 0

                ' The five total fields get zeros at the configured precision. For a Decimals1
                ' other than 2 or 3, their text is left unchanged.
                If Decimals1 = 2 Then
                    Text2.Text = "0.00"
                    Text3.Text = "0.00"
                    Text4.Text = "0.00"
                    Text5.Text = "0.00"
                    Text8.Text = "0.00"
                ElseIf Decimals1 = 3 Then
                    Text2.Text = "0.000"
                    Text3.Text = "0.000"
                    Text4.Text = "0.000"
                    Text5.Text = "0.000"
                    Text8.Text = "0.000"
                End If
                DataGridView1.Refresh()

                ' The logo is shown only when the setting is not "none" and the file exists.
                ' Otherwise the picture box is hidden.
                If (logo <> "none") And FExists(logo) Then
                    Image8.Visible = True
                    LoadLogoImage()
                Else
                    Image8.Visible = False
                End If

                Text1.Focus()

                ' The pole display is cleared and centred unless its port setting is "none",
                ' compared trimmed and in lower case.
                If LCase(Trim(PolePORT)) <> "none" Then
                    Pole_Clear_1()
                    Pole_Clear_2()
                    Pole_Center_1()
                    Pole_Center_2()
                End If

                ' Unlinks the sale from any table, so the next sale restocks normally at the
                ' FromTable check.
                FromTable = False
                FromTableNo = ""
                table1 = ""

                RefreshDataGridView()

                ' This branch clears the pending tip footer but leaves Tendering as it was. The
                ' Else branch also clears Tendering.
                TipReceiptFooterVar = False

            Else
                MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
            End If

        Else
            ' Same void as above without the password check. It is reached when no tip footer is
            ' pending or when tendering has already started.
            CnclChck = False
            creprint = False
            Dim SalesEmpty As Boolean
            Dim DeletedItemID As String

            Dim Qty As Single
            Dim ItemNO As Integer

            dscnt = "0"
            Button11.Text = "Discount"
            Button11.ForeColor = Color.White
            Button11.BackgroundImage = PictureBox3.Image

            SalesEmpty = False
            '''''''''''''''start loop to delete each record.
            Do Until SalesEmpty = True

                OpenSalesGrid()

                Dim conn As SQLite.SQLiteConnection
                Dim cmd As SQLite.SQLiteCommand
                Dim reader As SQLite.SQLiteDataReader

                conn = New SQLite.SQLiteConnection(SQLConnectionString)
                cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)
                conn.Open()
                reader = cmd.ExecuteReader()

                Dim dttb As DataTable
                dttb = New DataTable(TableString)
                dttb.Load(reader)

                BindingSource1.DataSource = dttb

                Dim row As DataRowView = BindingSource1.Current

                If BindingSource1.Count > 0 Then

                    DeletedItemID = row.Row.Item("itemid")
                    Qty = row.Row.Item("qty")

                    ItemNO = row.Row.Item("ItemNo")
                    Dim command4 = New SQLite.SQLiteCommand("DELETE FROM " & TableString & " WHERE ItemNo = @ItemNo", conn)
                    command4.Parameters.AddWithValue("@ItemNo", ItemNO)
                    command4.ExecuteNonQuery()

                    SalesEmpty = False
                Else
                    SalesEmpty = True
                End If

                reader.Close()
                conn.Close()
                ' As in the password branch, lines from a table order are deleted without
                ' restocking.
                If SalesEmpty = False And FromTable = False Then

                    OpenInventory()

                    conn = New SQLite.SQLiteConnection(SQLConnectionString)
                    cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)
                    conn.Open()

                    ' As above, only inventory rows with dtq 0 get their stock back, so custom
                    ' items (dtq 1) are not restocked.
                    Dim command7 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET stock = stock + @stock WHERE itemid = @itemid and dtq = @dtq", conn)
                    command7.Parameters.AddWithValue("@stock", Qty)
                    command7.Parameters.AddWithValue("@itemid", DeletedItemID)
                    command7.Parameters.AddWithValue("@dtq", 0)
                    command7.ExecuteNonQuery()
                    conn.Close()
                    '''recipe stock
                    OpenRecipeDeductions()

                    conn = New SQLite.SQLiteConnection(SQLConnectionString)
                    cmd = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE MainItem = @MainItem", conn)
                    cmd.Parameters.AddWithValue("@MainItem", Trim(UCase(DeletedItemID)))

                    Dim ingredient As String = ""
                    Dim qtyy As String = ""
                    Dim seperateIngredient() As String
                    Dim seperateQty() As String
                    conn.Open()
                    reader = cmd.ExecuteReader()

                    ' The recipe rows are joined into parallel "~"-separated strings, in the same
                    ' way as in the password branch.
                    Do While reader.Read
                        If Trim(ingredient) = "" Then
                            ingredient = reader.Item("RecipeIngredient")
                            qtyy = reader.Item("Qty")
                        Else
                            ingredient = ingredient & "~" & reader.Item("RecipeIngredient")
                            qtyy = qtyy & "~" & reader.Item("Qty")
                        End If
                    Loop

                    reader.Close()

                    If Trim(ingredient) <> "" Then
                        seperateIngredient = Trim(ingredient).Split("~"c)
                        seperateQty = Trim(qtyy).Split("~"c)
                        For i = 0 To UBound(seperateIngredient)
                            OpenInventory()

                            Dim command8 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET  stock = stock + @stock WHERE itemID = @itemID", conn)

                            ' Restores ingredient stock as sold quantity times recipe quantity.
                            ' For example, 2 sold of a recipe needing 0.5 of an ingredient gives
                            ' back 1.
                            command8.Parameters.AddWithValue("@stock", Qty * (seperateQty(i)))

                            command8.Parameters.AddWithValue("@itemID", seperateIngredient(i))
                            ' Failures are swallowed here too, so one bad ingredient row does not
                            ' stop the void.
                            Try
                                command8.ExecuteNonQuery()
                            Catch ex As Exception

                            End Try
                        Next
                    End If

                    conn.Close()
                    '''''''end recipe stock
                End If

            Loop

            k = 0
            Text1.Text = ""
            Text7.Text = "1"
            Text6.Text = ""

            ImgChk3.Visible = False
            ImgUnChk3.Visible = True
            ImgOpt1.Visible = True
            ImgUnOpt1.Visible = False
            ImgOpt2.Visible = False
            ImgUnOpt2.Visible = True
            ImgOpt3.Visible = False
            ImgUnOpt3.Visible = True
            ImgOpt4.Visible = False
            ImgUnOpt4.Visible = True

            t22 = 0
            t44 = 0
            t88 = 0

            If Decimals1 = 2 Then
                Text2.Text = "0.00"
                Text3.Text = "0.00"
                Text4.Text = "0.00"
                Text5.Text = "0.00"
                Text8.Text = "0.00"
            ElseIf Decimals1 = 3 Then
                Text2.Text = "0.000"
                Text3.Text = "0.000"
                Text4.Text = "0.000"
                Text5.Text = "0.000"
                Text8.Text = "0.000"
            End If
            DataGridView1.Refresh()

            If (logo <> "none") And FExists(logo) Then
                Image8.Visible = True
                LoadLogoImage()
            Else
                Image8.Visible = False
            End If

            Text1.Focus()

            If LCase(Trim(PolePORT)) <> "none" Then
                Pole_Clear_1()
                Pole_Clear_2()
                Pole_Center_1()
                Pole_Center_2()
            End If

            FromTable = False
            FromTableNo = ""
            table1 = ""

            RefreshDataGridView()

            TipReceiptFooterVar = False
            ' Ending the void also ends any tendering started by Button10_Click, so the next void
            ' of a tip sale will check the password again.
            Tendering = False

        End If


    End Sub

    ''' <summary>
    ''' Clears only the entry fields, the check image, the discount and the logo. Sale lines and
    ''' totals stay as they are.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Button8.Top = Button8.Top + 1
        Pause(0.04)
        Button8.Top = Button8.Top - 1

        Text1.Text = ""
        Text7.Text = "1"
        Text6.Text = ""

        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
        ' The discount is reset here as well, so clearing the entry also drops a pending discount.
        dscnt = "0"
        Button11.Text = "Discount"
        Button11.ForeColor = Color.White
        Button11.BackgroundImage = PictureBox3.Image

        If (logo <> "none") And FExists(logo) Then
            Image8.Visible = True
            LoadLogoImage()
        Else
            Image8.Visible = False
        End If

        Text1.Focus()

    End Sub

    ''' <summary>
    ''' Creates or overwrites a custom inventory item from prompted values, stores its tax rates
    ''' under class CUSTOM, makes sure a NONE supplier exists, and then enters the item into the
    ''' sale through Text1_KeyPress.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Button9.Top = Button9.Top + 1
        Pause(0.04)
        Button9.Top = Button9.Top - 1
        ' The tax names read below come from the setup table that this call selects.
        OpenSetup()

        Dim conn As SQLite.SQLiteConnection
        Dim cmd As SQLite.SQLiteCommand
        Dim reader As SQLite.SQLiteDataReader
        conn = New SQLite.SQLiteConnection(SQLConnectionString)
        cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)

        conn.Open()
        reader = cmd.ExecuteReader()

        Dim dttb As DataTable
        dttb = New DataTable(TableString)
        dttb.Load(reader)

        BindingSource1.DataSource = dttb

        Dim row As DataRowView = BindingSource1.Current

        Dim Stax2 As Boolean
        Dim t1Name As String
        Dim t2Name As String

        Dim iid As Boolean
        Dim tax1 As Boolean
        Dim tax2 As Boolean

        ' A second tax named "none" means only one tax is set up. Stax2 stays False and t2 later
        ' becomes 0 without a prompt.
        If row.Row.Item("tax2") <> "none" Then
            Stax2 = True
        End If

        t1Name = row.Row.Item("tax1")
        t2Name = row.Row.Item("tax2")

        reader.Close()
        conn.Close()

        '''''''input item id, check if it exists, if not exist add item and let it continue, then update

        Dim it As String
        Dim dsc As String
        Dim sP As String
        Dim t1, t2 As String

        ' Chr(34) puts double quotes around the feature name in the question.
        q0 = "Are you sure you want to create a " + Chr(34) + "Custom Item" + Chr(34) + "?"

        q1 = "Please Input the Name of the custom item:"
        q2 = "Please input the Description for the custom item:"
        q3 = "Please input the " + Chr(34) + "Sale Price" + Chr(34) + ":"
        q4 = "Please input the amount of the " + t1Name + " in percent:"
        q5 = "Please input the amount of the " + t2Name + " in percent:"


        ' msgboxYN returns a string, and the work goes ahead only when that string is "vbYes".
        If msgboxYN(q0, "Yes", "No", False) = "vbYes" Then

            ' it starts as Nothing, which VB treats as equal to "", so the prompt shows at least
            ' once and repeats on empty input. A cancel sets CnclChck, and "none" is used only to
            ' end the loop.
            Do While it = ""
                it = inputbox1(q1, "")
                If CnclChck = True Then
                    it = "none"
                End If
            Loop
            If CnclChck = False Then
                Do While dsc = ""
                    dsc = inputbox1(q2, "")
                    If CnclChck = True Then
                        dsc = "none"
                    End If
                Loop
            End If
            If CnclChck = False Then
                ' IsNumeric of the trimmed empty value is False, so this prompts at least once and
                ' repeats until a number is typed. On cancel, 0 is numeric and ends the loop.
                Do While (IsNumeric(Trim(sP))) = False
                    sP = inputbox1(q3, "")
                    If CnclChck = True Then
                        sP = 0
                    End If
                Loop
            End If

            If CnclChck = False Then
                Do While (IsNumeric(Trim(t1))) = False
                    t1 = inputbox1(q4, "")
                    If CnclChck = True Then
                        t1 = 0
                    End If
                Loop
            End If

            If CnclChck = False Then
                ' The second tax is prompted for only when a second tax name is set up.
                If Stax2 = True Then
                    Do While (IsNumeric(Trim(t2))) = False
                        t2 = inputbox1(q5, "")
                        If CnclChck = True Then
                            t2 = 0
                        End If
                    Loop
                Else
                    t2 = 0
                End If
            End If
            ' A cancel at any prompt skips every later prompt, abandons the item and resets
            ' CnclChck for the next use.
            If CnclChck = True Then
                MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
                CnclChck = False
            Else
                OpenInventory()


                '''''''''''check if item exists or not


                conn = New SQLite.SQLiteConnection(SQLConnectionString)
                ' The existence check uses the same trimmed, upper-cased id that is written below,
                ' so re-entering "soda" finds an earlier "SODA".
                cmd = New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE itemid = @itemid", conn)
                cmd.Parameters.AddWithValue("@itemid", Trim(UCase(it)))
                Dim count As Integer

                conn.Open()
                count = CInt(cmd.ExecuteScalar())
                If count > 0 Then
                    iid = True
                End If

                If iid = False Then

                    ' The typed sale price goes into the supplyprice column. The description is
                    ' cut to 50 characters, stock is 0 and dtq is 1, so the void handler never
                    ' restocks this item.
                    Dim command2 = New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (itemid, itemdescription, supplyprice, datesupplied, Class, dtq, stock, lsa, lsan, invoicepath, supplierid, comm) VALUES (@itemid, @itemdescription, @supplyprice, @datesupplied, @Class, @dtq, @stock, @lsa, @lsan, @invoicepath, @supplierid, @comm)", conn)
                    command2.Parameters.AddWithValue("@itemid", Trim(UCase(it)))
                    command2.Parameters.AddWithValue("@itemdescription", Strings.Left(Trim(dsc), 50))
                    command2.Parameters.AddWithValue("@supplyprice", sP)
                    ' Going through the short date string drops the time of day, so only the date
                    ' is stored.
                    command2.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                    command2.Parameters.AddWithValue("@Class", "CUSTOM")
                    command2.Parameters.AddWithValue("@dtq", 1)
                    command2.Parameters.AddWithValue("@stock", 0)
                    command2.Parameters.AddWithValue("@lsa", 0)
                    command2.Parameters.AddWithValue("@lsan", 0)
                    command2.Parameters.AddWithValue("@invoicepath", "none")
                    command2.Parameters.AddWithValue("@supplierid", "none")
                    command2.Parameters.AddWithValue("@comm", 0)

                    command2.ExecuteNonQuery()

                Else

                    ' An existing id is overwritten with the custom values and its stock is reset
                    ' to 0, whatever it held before.
                    Dim command2 = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET itemdescription = @itemdescription, supplyprice = @supplyprice, datesupplied = @datesupplied, Class = @Class, dtq = @dtq, stock= 0, lsa = @lsa, lsan = @lsan, invoicepath = @invoicepath, supplierid = @supplierid, comm = @comm WHERE itemid = @itemid", conn)

                    command2.Parameters.AddWithValue("@itemdescription", Trim(Strings.Left(Trim(dsc), 50)))
                    command2.Parameters.AddWithValue("@supplyprice", sP)
                    command2.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                    command2.Parameters.AddWithValue("@Class", "CUSTOM")
                    command2.Parameters.AddWithValue("@dtq", 1)
                    command2.Parameters.AddWithValue("@lsa", 0)
                    command2.Parameters.AddWithValue("@lsan", 0)
                    command2.Parameters.AddWithValue("@invoicepath", "none")
                    command2.Parameters.AddWithValue("@supplierid", "none")
                    command2.Parameters.AddWithValue("@comm", 0)
                    command2.Parameters.AddWithValue("@itemid", Trim(UCase(it)))

                    command2.ExecuteNonQuery()
                End If
                conn.Close()

                OpenMarkup()

                Dim count1 As Integer

                conn = New SQLite.SQLiteConnection(SQLConnectionString)
                conn.Open()

                ' Tax rates are stored per class, not per item. Creating any custom item therefore
                ' sets the rates for every CUSTOM item. If no row is updated, one is inserted.
                Dim command4 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2=@tax2 WHERE Class = @Class", conn)
                command4.Parameters.AddWithValue("@tax", t1)
                command4.Parameters.AddWithValue("@tax2", t2)
                command4.Parameters.AddWithValue("@Class", "CUSTOM")

                count1 = command4.ExecuteNonQuery()
                If count1 > 0 Then
                    tax1 = True
                End If
                If tax1 = False Then
                    Dim command3 = New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (Class,tax,tax2) VALUES (@Class,@tax,@tax2)", conn)
                    command3.Parameters.AddWithValue("@Class", "CUSTOM")
                    command3.Parameters.AddWithValue("@tax", t1)
                    command3.Parameters.AddWithValue("@tax2", t2)

                    command3.ExecuteNonQuery()
                End If
                conn.Close()
                ''''''update supplier to add none
                OpenSupplier()

                Dim count3 As Integer

                conn = New SQLite.SQLiteConnection(SQLConnectionString)
                conn.Open()

                ' Updates the supplier row "NONE" if it exists, otherwise inserts it below, so the
                ' "none" supplierid given to custom items has a matching supplier row.
                Dim command5 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE supplierid = @supplierid", conn)
                command5.Parameters.AddWithValue("@supplierweb", "none")
                command5.Parameters.AddWithValue("@supplierservice", "none")
                command5.Parameters.AddWithValue("@Comments", "none")

                command5.Parameters.AddWithValue("@supplierweb", "none")
                command5.Parameters.AddWithValue("@supplierservice", "none")
                command5.Parameters.AddWithValue("@Comments", "none")
                command5.Parameters.AddWithValue("@supplierid", "NONE")

                count3 = command5.ExecuteNonQuery()
                If count3 > 0 Then
                    tax2 = True
                End If
                If tax2 = False Then
                    Dim command6 = New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (supplierweb, supplierservice, Comments, supplierid)  VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", conn)
                    command6.Parameters.AddWithValue("@supplierweb", "none")
                    command6.Parameters.AddWithValue("@supplierservice", "none")
                    command6.Parameters.AddWithValue("@Comments", "none")
                    command6.Parameters.AddWithValue("@supplierid", "NONE")

                    command6.ExecuteNonQuery()
                End If
                conn.Close()

                ' Autocomplete is turned off while the new id is typed into Text1 and Enter
                ' (character 13) is passed to Text1_KeyPress to add the item to the sale. It is
                ' turned back on only if AutoCompleteSetting is True.
                AutoComplete = False
                Text1.Text = it
                Text1_KeyPress(Text1, New KeyPressEventArgs(ChrW(13)))
                If AutoCompleteSetting = True Then
                    AutoComplete = True
                End If
            End If

        End If

        Text1.Focus()
    End Sub

    ''' <summary>
    ''' Starts payment. Setting Tendering True sends a later void through the branch without the
    ''' password check. It then clears EMV, stamps the date and time, and hands off to
    ''' MoneyCollection.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Button10.Top = Button10.Top + 1
        Pause(0.04)
        Button10.Top = Button10.Top - 1

        Tendering = True

        EMV = False

        ' The short date and time strings drop the time of day from dd and the seconds from tt.
        dd = CDate(Today.ToShortDateString)
        tt = CDate(TimeOfDay.ToShortTimeString)

        ' An empty salesperson is stored as "none" before payment is collected.
        If salesperson = "" Then
            salesperson = "none"
        End If

        MoneyCollection()

        Text1.Focus()

    End Sub


End Class
