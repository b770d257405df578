Imports System.Data.SQLite

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form


#Region "DVR"

    ''' <summary>
    ''' Gated discount button. Access is granted if LogIn matches an Employee row's EmpPass with
    ''' pass3 set, or matches managerpass in the setup table. If granted and the caption is anything
    ''' other than "Discount", the button gets its plain look back and dscnt is cleared. If it
    ''' already reads "Discount", the DiscountOptions form opens instead.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Moving the button down one pixel, pausing briefly and moving it back gives a visible
        ' press effect; every button handler here opens with these three lines.
        Button11.Top += 1
        Call Pause(0.04F)
        Button11.Top -= 1
        Call OpenEmployee()
        result = False
        Dim cn As SQLiteConnection
        cn = New SQLiteConnection(SQLConnectionString)
        ' Parameterized match: a row exists only when EmpPass equals LogIn and the pass3 flag is
        ' true.
        Dim cm As SQLiteCommand = New SQLiteCommand("SELECT * FROM " & "Employee" & " WHERE EmpPass = @LogIn and pass3 = @pass", cn)
        cm.Parameters.AddWithValue("@LogIn", LogIn)
        cm.Parameters.AddWithValue("@pass", True)
        Dim dr As SQLiteDataReader
        cn.Open()
        dr = cm.ExecuteReader()

        Dim dt As DataTable = New DataTable(TableString)
        dt.Load(dr)
        BindingSource1.DataSource = dt
        Dim prow As DataRowView = CType(BindingSource1.Current, DataRowView)

        ' Access depends on the row count, not the row contents. With no matching employee, result
        ' stays False and the manager password check below gets a second chance.
        If BindingSource1.Count > 0 Then
            result = True
        End If


        dr.Close()
        cn.Close()
        ' The next lines read SqlCommandString and TableString, so the setup query depends on this
        ' call running first.
        Call OpenSetupNT()
        cn = New SQLiteConnection(SQLConnectionString)
        cm = New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        dr = cm.ExecuteReader()

        dt = New DataTable(TableString)
        dt.Load(dr)
        BindingSource1.DataSource = dt
        prow = CType(BindingSource1.Current, DataRowView)

        ' Only the first row of the setup result (BindingSource1.Current) is compared, so this
        ' line needs the query to return at least one row. A match here grants access even when no
        ' employee row had pass3 set.
        If prow.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        dr.Close()
        cn.Close()
        If result Then

            ' A caption other than "Discount" is treated as the active state: this branch restores
            ' the default text, colour and image and zeroes dscnt, so the next press opens the
            ' options form.
            If Button11.Text <> "Discount" Then
                Button11.Text = "Discount"
                Button11.ForeColor = Color.White
                Button11.BackgroundImage = PictureBox3.Image
                dscnt = 0
                Text1.Focus()
            Else
                ' Show plus Activate brings the form forward even if it is already open, and focus
                ' goes to its Button6.
                DiscountOptions.Show()
                DiscountOptions.Activate()
                DiscountOptions.Button6.Focus()
            End If


        Else
            ' The style 0 + 16 + 0 gives an OK button with the critical-stop icon.
            MsgBox("Access Denied!", 0 + 16 + 0, "Error")

            Text1.Focus()
        End If


    End Sub
#End Region

#Region "next"

    ''' <summary>
    ''' Pages quick buttons in two passes over the same ordered query. The first pass finds the row
    ''' whose ButtonName matches LblCom5 and, if that row is past row 11, sets the start 11 rows
    ''' earlier. The second pass clears the button slots once and adds rows from that start until
    ''' AddQuickButton returns True. Example: a match at row 15 gives startpos 4, so rows 4 onward
    ''' are offered. A match at row 11 or earlier leaves the buttons untouched.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Button14.Top += 1
        Call Pause(0.04F)
        Button14.Top -= 1
        Call OpenQuickButtons()
        Dim cn = New SQLiteConnection(SQLConnectionString)
        ' Ordering by ButtonOrder then ButtonName keeps row numbers stable between the two passes
        ' and between handlers, which the paging arithmetic relies on.
        Dim cm As SQLiteCommand = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu ORDER BY ButtonOrder,ButtonName", cn)
        cm.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Dim dr As SQLiteDataReader
        cn.Open()
        dr = cm.ExecuteReader()
        Dim row As Integer
        Dim startpos As Integer
        Dim StartBool As Boolean
        While dr.Read
            If Not Trim(LCase(dr("ButtonName").ToString)) = "none" Then row = row + 1

            ' Rows named "none" are not counted, so page positions are visible buttons, as
            ' RefreshQuickButtons placed them.
            If (Trim(LblCom5.Text) = Trim(dr("ButtonName").ToString) And row > 11) Then
                StartBool = True
                startpos = row - 11

                ' row is reset so the second pass counts from 1 again over the re-executed reader.
                row = 0
                Exit While
            End If
        End While
        dr.Close()
        If StartBool Then
            ' The same command runs again to restart from the first row, because a data reader
            ' only moves forward.
            dr = cm.ExecuteReader()
            Dim updatable As Boolean
            While dr.Read
                If Not Trim(LCase(dr("ButtonName").ToString)) = "none" Then row = row + 1
                ' The hide calls run once, on the first row of the second pass, so the slots are
                ' emptied only when there are rows to reload.
                If updatable = False Then
                    Call HideQuickButton5()
                    Call HideQuickButton6()
                    Call HideQuickButton7()
                    Call HideQuickButton8()
                    Call HideQuickButton10()
                    Call HideQuickbutton11()
                    Call HideQuickbutton12()
                    Call HideQuickbutton14()
                    Call HideQuickbutton15()
                    Call HideQuickbutton16()
                    Call HideQuickbutton17()

                    updatable = True
                End If

                ' Rows named "none" (any case, trimmed) are skipped and not counted, and rows
                ' before startpos are passed over.
                If Not (Trim(LCase(dr("ButtonName").ToString)) = "none") And row >= startpos Then
                    ' The loop stops as soon as AddQuickButton returns True; a False return lets
                    ' the next row be added.
                    If AddQuickButton(Trim(dr("ButtonName").ToString), Trim(dr("ButtonPicture").ToString)) = True Then
                        Exit While
                    End If
                End If
            End While
            dr.Close()

        End If
        cn.Close()


        Text1.Focus()
    End Sub

    ''' <summary>
    ''' Pages quick buttons forward in one pass. Rows are counted until one matches LblCom17's
    ''' caption at a row number divisible by 11. Every later row not named none is then a candidate:
    ''' the slots are cleared before the first one, and rows are added until AddQuickButton returns
    ''' True. Example: a match at row 22 loads from row 23. A match at row 15 is ignored, and if no
    ''' row qualifies the buttons stay as they are.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Button13.Top += 1
        Call Pause(0.04F)
        Button13.Top -= 1
        Call OpenQuickButtons()
        Dim cn = New SQLiteConnection(SQLConnectionString)
        Dim cm As SQLiteCommand = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu ORDER BY ButtonOrder,ButtonName", cn)
        cm.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Dim dr As SQLiteDataReader
        cn.Open()
        dr = cm.ExecuteReader()
        Dim row As Integer
        Dim StartBool As Boolean
        While dr.Read
            If Not Trim(LCase(dr("ButtonName").ToString)) = "none" Then row = row + 1
            If StartBool Then
                ' In Visual Basic, a local declared without an initializer inside a loop keeps its
                ' value across iterations, so the hide block runs only once per click.
                Dim updatable As Boolean

                If updatable = False And Trim(LCase(dr("ButtonName").ToString)) <> "none" Then
                    Call HideQuickButton5()
                    Call HideQuickButton6()
                    Call HideQuickButton7()
                    Call HideQuickButton8()
                    Call HideQuickButton10()
                    Call HideQuickbutton11()
                    Call HideQuickbutton12()
                    Call HideQuickbutton14()
                    Call HideQuickbutton15()
                    Call HideQuickbutton16()
                    Call HideQuickbutton17()

                    updatable = True
                End If

                ' Names of "none" are not added and do not advance row.
                If Trim(LCase(dr("ButtonName").ToString)) = "none" Then

                Else
                    If AddQuickButton(Trim(dr("ButtonName").ToString), Trim(dr("ButtonPicture").ToString)) = True Then
                        Exit While
                    End If
                End If


            ElseIf (Trim(LblCom17.Text) = Trim(dr("ButtonName").ToString) And row Mod 11 = 0) Then
                StartBool = True


            End If
        End While
        dr.Close()
        cn.Close()

        Text1.Focus()
    End Sub

    ''' <summary>
    ''' Submenu counterpart of Button14_Click with pages of 8 instead of 11. It is anchored on
    ''' Button17's caption and reads every row, with no submenu filter. After loading, the submenu
    ''' buttons are shown and the quick buttons and modifiers refreshed, but only if at least one
    ''' row reached AddQuickSubMenuButton. Example: Button17 matching row 12 gives startpos 4.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Button15.Top += 1
        Call Pause(0.04F)
        Button15.Top -= 1
        Call OpenQuickSubMenuButtons()
        Dim cn = New SQLiteConnection(SQLConnectionString)
        Dim cm As SQLiteCommand = New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder,ButtonName", cn)

        Dim dr As SQLiteDataReader
        cn.Open()
        dr = cm.ExecuteReader()
        Dim row As Integer
        Dim startpos As Integer
        Dim StartBool As Boolean
        Dim updateloadbuttons As Boolean
        While dr.Read
            If Not Trim(LCase(dr("ButtonName").ToString)) = "none" Then row = row + 1

            ' Only a match past row 8 moves the page; a match in rows 1 to 8 changes nothing.
            If (Trim(Button17.Text) = Trim(dr("ButtonName").ToString) And row > 8) Then
                StartBool = True
                startpos = row - 8

                row = 0
                Exit While
            End If
        End While
        dr.Close()
        If StartBool Then
            dr = cm.ExecuteReader()
            Dim updatable As Boolean
            While dr.Read
                If Not Trim(LCase(dr("ButtonName").ToString)) = "none" Then row = row + 1
                If updatable = False Then
                    Call HideSubMenuButton17()
                    Call HideSubMenuButton18()
                    Call HideSubMenuButton19()
                    Call HideSubMenuButton20()
                    Call HideSubMenuButton21()
                    Call HideSubMenuButton22()
                    Call HideSubMenuButton23()
                    Call HideSubMenuButton24()


                    updatable = True
                End If
                If Not (Trim(LCase(dr("ButtonName").ToString)) = "none") And row >= startpos Then

                    ' updateloadbuttons is set whatever AddQuickSubMenuButton returns, so any row
                    ' passed to it triggers the refresh below.
                    If AddQuickSubMenuButton(Trim(dr("ButtonName").ToString)) = True Then
                        updateloadbuttons = True
                        Exit While
                    Else
                        updateloadbuttons = True
                    End If


                End If
            End While
            dr.Close()

        End If
        cn.Close()

        ' The refresh runs after the connection is closed. It is skipped when no row was added, so
        ' a click with no matching anchor changes nothing.
        If updateloadbuttons = True Then
            Call ShowSubMenuButtons()
            Call RefreshQuickButtons()
            Call RefreshModifiers()
        End If

        Text1.Focus()
    End Sub

    ''' <summary>
    ''' Submenu counterpart of Button13_Click. Rows after the one matching Button24's caption at a
    ''' multiple of 8 are loaded into the cleared slots until AddQuickSubMenuButton returns True.
    ''' The submenu, quick buttons and modifiers are then refreshed. Example: a match at row 16
    ''' loads from row 17.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Button16.Top += 1
        Call Pause(0.04F)
        Button16.Top -= 1
        Call OpenQuickSubMenuButtons()
        Dim cn = New SQLiteConnection(SQLConnectionString)
        Dim cm As SQLiteCommand = New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder,ButtonName", cn)


        Dim dr As SQLiteDataReader
        cn.Open()
        dr = cm.ExecuteReader()
        Dim row As Integer
        Dim StartBool As Boolean
        Dim updateloadbuttons As Boolean
        While dr.Read
            If Not Trim(LCase(dr("ButtonName").ToString)) = "none" Then row = row + 1
            If StartBool Then
                ' As in Button13_Click, a loop local with no initializer stays True after the
                ' first row not named none, so the slots are cleared once.
                Dim updatable As Boolean

                If updatable = False And Trim(LCase(dr("ButtonName").ToString)) <> "none" Then
                    Call HideSubMenuButton17()
                    Call HideSubMenuButton18()
                    Call HideSubMenuButton19()
                    Call HideSubMenuButton20()
                    Call HideSubMenuButton21()
                    Call HideSubMenuButton22()
                    Call HideSubMenuButton23()
                    Call HideSubMenuButton24()

                    updatable = True
                End If
                If Trim(LCase(dr("ButtonName").ToString)) = "none" Then

                Else

                    If AddQuickSubMenuButton(Trim(dr("ButtonName").ToString)) = True Then
                        updateloadbuttons = True
                        Exit While
                    Else
                        updateloadbuttons = True
                    End If


                End If

            ElseIf (Trim(Button24.Text) = Trim(dr("ButtonName").ToString) And row Mod 8 = 0) Then
                StartBool = True

            End If
        End While
        dr.Close()
        cn.Close()

        If updateloadbuttons = True Then
            Call ShowSubMenuButtons()
            Call RefreshQuickButtons()
            Call RefreshModifiers()
        End If

        Text1.Focus()
    End Sub

#End Region

#Region "ServiceCharge"

    ''' <summary>
    ''' Adds a percentage service charge as an inventory item. The percentage is asked for and
    ''' applied to Text3 plus Text4, and the result is written as the supply price of the item
    ''' "Service Charge %", which is created if missing. The markup class gets zero in both tax
    ''' columns and a "NONE" supplier row is ensured. The item id is then put in Text1 and Enter is
    ''' simulated so the normal entry path picks it up.
    ''' </summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Button25.Top += 1
        Call Pause(0.04F)
        Button25.Top -= 1

        q1 = ("Please input the Service Charge % :")

        q3 = "Service Charge"
        Dim result14 As String = ""

        ' The prompt repeats until the answer is numeric or CnclChck turns True; empty or text
        ' answers just ask again.
        Do While Not IsNumeric(result14) And CnclChck = False
            result14 = inputbox1(q1, "") ' Get user input
        Loop

        ' The Else branch clears CnclChck so a cancelled prompt does not block the next service
        ' charge.
        If CnclChck = False Then

            ' Implicit conversions from text to Single; blank or non-numeric text throws here.
            Dim setqty As Single = Text3.Text
            Dim setcost As Single = Text4.Text

            Dim servicechargesingle As Single = result14

            ' Worked example: Text3 10 and Text4 40 with 10 entered give (10 + 40) * 10 / 100 = 5,
            ' stored as the supply price.
            Dim scmarkup As Single = ((setqty + setcost) * servicechargesingle) / 100


            ' The item id is fixed, so every service charge reuses one inventory row and only its
            ' description and price change. The description carries the percentage, e.g. "10%
            ' Service Charge".
            Dim itemiddesc As String = q3 & " %"
            Dim itemdesc As String = servicechargesingle & "% " & q3
            Dim supplypricesc As String = scmarkup
            Dim taxsc As String = 0
            Dim tax2sc As String = 0
            ' Each Open... call comes before its command is built, because the SQL reads
            ' TableString at that moment. The three statements reach different tables through the
            ' same variable.
            Call OpenInventory()
            Dim cnInventory As New SQLiteConnection(SQLConnectionString)

            cnInventory.Open()
            Dim cmInventory As SQLiteCommand

            Dim dInventory As Integer
            ' Update first and insert only when no row matched, keyed on the trimmed, upper-cased
            ' id. The key is compared with upper(itemid), so the stored case does not matter.
            cmInventory = New SQLiteCommand("UPDATE " & TableString & " SET itemdescription = @itemdescription, supplyprice = @supplyprice, class = @Class WHERE upper(itemid) = @itemid", cnInventory)
            cmInventory.Parameters.AddWithValue("@itemdescription", itemdesc)
            cmInventory.Parameters.AddWithValue("@supplyprice", supplypricesc)
            cmInventory.Parameters.AddWithValue("@Class", UCase(q3))


            cmInventory.Parameters.AddWithValue("@itemid", Trim(UCase(itemiddesc)))


            dInventory = cmInventory.ExecuteNonQuery()
            Dim InvnUpdateCheck As Boolean
            If dInventory > 0 Then
                InvnUpdateCheck = True
            End If

            If Not InvnUpdateCheck Then
                cmInventory = New SQLiteCommand("INSERT INTO " & TableString & " (itemid, itemdescription, supplyprice, datesupplied, Class, dtq) VALUES (@itemid, @itemdescription, @supplyprice, @datesupplied, @Class, @dtq)", cnInventory)


                cmInventory.Parameters.AddWithValue("@itemid", Trim(UCase(itemiddesc)))
                ' On insert the description is cut to 50 characters; the update path above writes
                ' it uncut.
                cmInventory.Parameters.AddWithValue("@itemdescription", Microsoft.VisualBasic.Left(Trim(itemdesc), 50))
                cmInventory.Parameters.AddWithValue("@supplyprice", supplypricesc)
                ' Round-tripping through the short date string gives today's date with a zero time
                ' part.
                cmInventory.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                cmInventory.Parameters.AddWithValue("@Class", UCase(q3))
                cmInventory.Parameters.AddWithValue("@dtq", 1)


                cmInventory.ExecuteNonQuery()


            End If


            cnInventory.Close()


            Call OpenMarkup()
            cnInventory = New SQLiteConnection(SQLConnectionString)

            cnInventory.Open()
            ' Sets both tax columns to 0 on every markup row of class "SERVICE CHARGE", inserting
            ' one such row when none exists.
            cmInventory = New SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2=@tax2 WHERE upper(Class) = @Class", cnInventory)
            cmInventory.Parameters.AddWithValue("@tax", taxsc)
            cmInventory.Parameters.AddWithValue("@tax2", tax2sc)
            cmInventory.Parameters.AddWithValue("@Class", UCase(q3))
            dInventory = cmInventory.ExecuteNonQuery()
            Dim TaxUpdateCheck As Boolean
            If dInventory > 0 Then
                TaxUpdateCheck = True
            End If

            If Not TaxUpdateCheck Then
                cmInventory = New SQLiteCommand("INSERT INTO " & TableString & " (tax,tax2,Class) VALUES (@tax,@tax2,@Class)", cnInventory)
                cmInventory.Parameters.AddWithValue("@tax", taxsc)
                cmInventory.Parameters.AddWithValue("@tax2", tax2sc)
                cmInventory.Parameters.AddWithValue("@Class", UCase(q3))
                cmInventory.ExecuteNonQuery()

            End If

            cnInventory.Close()

            Call OpenSupplier()
            cnInventory = New SQLiteConnection(SQLConnectionString)

            cnInventory.Open()
            ' Ensures a supplier row with id "NONE" whose web, service and comment fields are
            ' "none", updating it if present and inserting it otherwise.
            cmInventory = New SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", cnInventory)
            cmInventory.Parameters.AddWithValue("@supplierweb", "none")
            cmInventory.Parameters.AddWithValue("@supplierservice", "none")
            cmInventory.Parameters.AddWithValue("@Comments", "none")


            cmInventory.Parameters.AddWithValue("@supplierweb", "none")
            cmInventory.Parameters.AddWithValue("@supplierservice", "none")
            cmInventory.Parameters.AddWithValue("@Comments", "none")


            cmInventory.Parameters.AddWithValue("@supplierid", "NONE")
            dInventory = cmInventory.ExecuteNonQuery()
            Dim SupplierUpdate As Boolean
            Dim BuyerUpdate As Boolean
            If dInventory > 0 Then
                SupplierUpdate = True
                BuyerUpdate = True
            End If


            If Not SupplierUpdate Then

                cmInventory = New SQLiteCommand("INSERT INTO " & TableString & " (supplierweb, supplierservice, Comments, supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", cnInventory)


                cmInventory.Parameters.AddWithValue("@supplierweb", "none")
                cmInventory.Parameters.AddWithValue("@supplierservice", "none")
                cmInventory.Parameters.AddWithValue("@Comments", "none")
                cmInventory.Parameters.AddWithValue("@supplierid", "NONE")
                cmInventory.ExecuteNonQuery()
            End If
            cnInventory.Close()

            ' AutoComplete is switched off while the id is submitted. Afterwards it is turned back
            ' on only when AutoCompleteSetting is True; otherwise it stays off.
            AutoComplete = False
            Text1.Text = itemiddesc
            ' Calling the KeyPress handler directly with ChrW(13) runs the same path as typing the
            ' id and pressing Enter.
            Text1_KeyPress(Text1, New KeyPressEventArgs(ChrW(13)))
            If AutoCompleteSetting = True Then
                AutoComplete = True
            End If

        Else
            CnclChck = False
        End If

        Text1.Focus()
    End Sub

    ''' <summary>
    ''' Non-interactive form of Button25_Click. The percentage comes in as sc and Text7 is set to
    ''' "1" first. The same inventory, markup and supplier writes and the simulated Enter follow,
    ''' but focus is not moved back to Text1 at the end.
    ''' </summary>
    Sub ForcedServiceCharge(sc As String)

        q3 = "Service Charge"
        Text7.Text = "1"

        ' No prompt runs here, so this only reacts to a CnclChck value left by earlier code; when
        ' it is True, it is just reset.
        If CnclChck = False Then

            Dim setqty As Single = Text3.Text
            Dim setcost As Single = Text4.Text

            ' sc must convert to Single; non-numeric text throws.
            Dim servicechargesingle As Single = sc

            ' Same formula as Button25_Click: sc "15" with Text3 0 and Text4 20 gives 20 * 15 /
            ' 100 = 3.
            Dim scmarkup As Single = ((setqty + setcost) * servicechargesingle) / 100


            Dim itemiddesc As String = q3 & " %"
            Dim itemdesc As String = servicechargesingle & "% " & q3
            Dim supplypricesc As String = scmarkup
            Dim taxsc As String = 0
            Dim tax2sc As String = 0
            Call OpenInventory()
            Dim cnInventory As New SQLiteConnection(SQLConnectionString)

            cnInventory.Open()
            Dim cmInventory As SQLiteCommand

            Dim dInventory As Integer
            cmInventory = New SQLiteCommand("UPDATE " & TableString & " SET itemdescription = @itemdescription, supplyprice = @supplyprice, class = @Class WHERE upper(itemid) = @itemid", cnInventory)
            cmInventory.Parameters.AddWithValue("@itemdescription", itemdesc)
            cmInventory.Parameters.AddWithValue("@supplyprice", supplypricesc)
            cmInventory.Parameters.AddWithValue("@Class", UCase(q3))


            cmInventory.Parameters.AddWithValue("@itemid", Trim(UCase(itemiddesc)))


            dInventory = cmInventory.ExecuteNonQuery()
            Dim InvnUpdateCheck As Boolean
            If dInventory > 0 Then
                InvnUpdateCheck = True
            End If

            If Not InvnUpdateCheck Then
                cmInventory = New SQLiteCommand("INSERT INTO " & TableString & " (itemid, itemdescription, supplyprice, datesupplied, Class, dtq) VALUES (@itemid, @itemdescription, @supplyprice, @datesupplied, @Class, @dtq)", cnInventory)


                cmInventory.Parameters.AddWithValue("@itemid", Trim(UCase(itemiddesc)))
                cmInventory.Parameters.AddWithValue("@itemdescription", Microsoft.VisualBasic.Left(Trim(itemdesc), 50))
                cmInventory.Parameters.AddWithValue("@supplyprice", supplypricesc)
                cmInventory.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                cmInventory.Parameters.AddWithValue("@Class", UCase(q3))
                cmInventory.Parameters.AddWithValue("@dtq", 1)


                cmInventory.ExecuteNonQuery()


            End If


            cnInventory.Close()


            Call OpenMarkup()
            cnInventory = New SQLiteConnection(SQLConnectionString)

            cnInventory.Open()
            cmInventory = New SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2=@tax2 WHERE upper(Class) = @Class", cnInventory)
            cmInventory.Parameters.AddWithValue("@tax", taxsc)
            cmInventory.Parameters.AddWithValue("@tax2", tax2sc)
            cmInventory.Parameters.AddWithValue("@Class", UCase(q3))
            dInventory = cmInventory.ExecuteNonQuery()
            Dim TaxUpdateCheck As Boolean
            If dInventory > 0 Then
                TaxUpdateCheck = True
            End If

            If Not TaxUpdateCheck Then
                cmInventory = New SQLiteCommand("INSERT INTO " & TableString & " (tax,tax2,Class) VALUES (@tax,@tax2,@Class)", cnInventory)
                cmInventory.Parameters.AddWithValue("@tax", taxsc)
                cmInventory.Parameters.AddWithValue("@tax2", tax2sc)
                cmInventory.Parameters.AddWithValue("@Class", UCase(q3))
                cmInventory.ExecuteNonQuery()

            End If

            cnInventory.Close()

            Call OpenSupplier()
            cnInventory = New SQLiteConnection(SQLConnectionString)

            cnInventory.Open()
            cmInventory = New SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", cnInventory)
            cmInventory.Parameters.AddWithValue("@supplierweb", "none")
            cmInventory.Parameters.AddWithValue("@supplierservice", "none")
            cmInventory.Parameters.AddWithValue("@Comments", "none")


            cmInventory.Parameters.AddWithValue("@supplierweb", "none")
            cmInventory.Parameters.AddWithValue("@supplierservice", "none")
            cmInventory.Parameters.AddWithValue("@Comments", "none")


            cmInventory.Parameters.AddWithValue("@supplierid", "NONE")
            dInventory = cmInventory.ExecuteNonQuery()
            Dim SupplierUpdate As Boolean
            Dim BuyerUpdate As Boolean
            If dInventory > 0 Then
                SupplierUpdate = True
                BuyerUpdate = True
            End If


            If Not SupplierUpdate Then

                cmInventory = New SQLiteCommand("INSERT INTO " & TableString & " (supplierweb, supplierservice, Comments, supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", cnInventory)


                cmInventory.Parameters.AddWithValue("@supplierweb", "none")
                cmInventory.Parameters.AddWithValue("@supplierservice", "none")
                cmInventory.Parameters.AddWithValue("@Comments", "none")
                cmInventory.Parameters.AddWithValue("@supplierid", "NONE")
                cmInventory.ExecuteNonQuery()
            End If
            cnInventory.Close()

            AutoComplete = False
            Text1.Text = itemiddesc
            Text1_KeyPress(Text1, New KeyPressEventArgs(ChrW(13)))
            If AutoCompleteSetting = True Then
                AutoComplete = True
            End If

        Else

            CnclChck = False
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Opens Form31 behind the same two-step check as the discount button, except the employee row
    ''' must have the pass10 flag instead of pass3. The setup manager password also grants access.
    ''' </summary>
    Private Sub InventoryValueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InventoryValueToolStripMenuItem.Click
        Call OpenEmployee()
        result = False
        Dim cn = New SQLiteConnection(SQLConnectionString)
        Dim cm As SQLiteCommand = New SQLiteCommand("SELECT * FROM " & "Employee" & " WHERE EmpPass = @LogIn and pass10 = @pass", cn)
        cm.Parameters.AddWithValue("@LogIn", LogIn)
        cm.Parameters.AddWithValue("@pass", True)
        Dim dr As SQLiteDataReader
        cn.Open()
        dr = cm.ExecuteReader()

        Dim dt As DataTable = New DataTable(TableString)
        dt.Load(dr)
        BindingSource1.DataSource = dt
        Dim prow As DataRowView = CType(BindingSource1.Current, DataRowView)

        If BindingSource1.Count > 0 Then
            result = True
        End If


        dr.Close()
        cn.Close()
        Call OpenSetupNT()
        cn = New SQLiteConnection(SQLConnectionString)
        cm = New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        dr = cm.ExecuteReader()

        dt = New DataTable(TableString)
        dt.Load(dr)
        BindingSource1.DataSource = dt
        prow = CType(BindingSource1.Current, DataRowView)

        ' Same first-row comparison with managerpass as in Button11_Click. It runs even when the
        ' employee check has already granted access.
        If prow.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        dr.Close()
        cn.Close()
        If result Then

            Form31.Show()
            Form31.Activate()
        Else
            MsgBox("Access Denied!", 0 + 16 + 0, "Error")

        End If
    End Sub


    ''' <summary>
    ''' Schema upgrade for the database at dbpath. It creates CCTransactionLog, where every column
    ''' defaults to 'none' except DT, which defaults to the current timestamp, then writes dbver
    ''' "2.333" to Setup. Both commands share one connection opened once.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2333()
        Dim cn = New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
        Dim cm As SQLiteCommand = New SQLiteCommand("CREATE TABLE CCTransactionLog (DT datetime default current_timestamp, Integration nvarchar(50) DEFAULT 'none', MerchantID nvarchar(50) DEFAULT 'none',UserID nvarchar(50) DEFAULT 'none', Amount nvarchar(50) DEFAULT 'none', Invoice nvarchar(50) DEFAULT 'none', Employee nvarchar(50) DEFAULT 'none', Last4Digits nvarchar(50) DEFAULT 'none', Approval nvarchar(50) DEFAULT 'none', ErrorCode nvarchar(50) DEFAULT 'none', ErrorMessage nvarchar(50) DEFAULT 'none' )", cn)
        ' No WHERE clause, so every Setup row gets the new dbver.
        Dim cmupgrade As SQLiteCommand = New SQLiteCommand("UPDATE " & "Setup" & " SET dbver = @dbver", cn)


        cmupgrade.Parameters.AddWithValue("@dbver", "2.333")
        cn.Open()
        Try
            ' Any CREATE TABLE error, such as the table already existing, is swallowed. A second
            ' run therefore leaves the schema as it is and still writes the version.
            cm.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            cmupgrade.ExecuteNonQuery()
        Catch ex As Exception
            ' Not Updating because its already there 
        End Try
        cn.Close()
    End Sub
    ''' <summary>
    ''' Same upgrade applied to rm.db3 in the application's startup folder instead of dbpath.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2333Local()
        Dim cn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\rm.db3" & ";Password=rm321")
        Dim cm As SQLiteCommand = New SQLiteCommand("CREATE TABLE CCTransactionLog (DT datetime default current_timestamp, Integration nvarchar(50) DEFAULT 'none', MerchantID nvarchar(50) DEFAULT 'none',UserID nvarchar(50) DEFAULT 'none', Amount nvarchar(50) DEFAULT 'none', Invoice nvarchar(50) DEFAULT 'none', Employee nvarchar(50) DEFAULT 'none', Last4Digits nvarchar(50) DEFAULT 'none', Approval nvarchar(50) DEFAULT 'none', ErrorCode nvarchar(50) DEFAULT 'none', ErrorMessage nvarchar(50) DEFAULT 'none' )", cn)
        Dim cmupgrade As SQLiteCommand = New SQLiteCommand("UPDATE " & "Setup" & " SET dbver = @dbver", cn)


        cmupgrade.Parameters.AddWithValue("@dbver", "2.333")
        cn.Open()
        Try
            cm.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            cmupgrade.ExecuteNonQuery()
        Catch ex As Exception
            ' Not Updating because its already there 
        End Try
        cn.Close()
    End Sub

    ''' <summary>
    ''' The click handler only forwards to the parameterless ext_Click overload, which does the
    ''' work.
    ''' </summary>
    Private Sub ext_Click(sender As Object, e As EventArgs) Handles ext.Click

        Call ext_Click()
    End Sub
End Class
