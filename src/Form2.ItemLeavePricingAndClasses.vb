Imports System.Data.SQLite

Partial Friend Class Form2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs when the item id box loses focus. If the id matches an Inventory row, compared trimmed
	''' and case-insensitive, it fills the item fields. It then reads tax and printer flags from the
	''' markup table by class, supplier details by supplier id, and the recipe ingredients. After
	''' that it recomputes the price and, for modifier items, loads the menus. AutoComplete and
	''' Timer1 stay off for the whole load and are turned back on at the end.
	''' </summary>
	Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        Dim Exists As Boolean
        Exists = False
        AutoComplete = False
        Timer1.Enabled = False
        'Deal with prices first:
        Dim Cost As Single
        Dim Price As Single
        'check to see if the item is already in the Inventory, if yes, replace all the info there and load it here
        If Trim(Text1.Text) <> "" Then
            ' OpenInventory is called before the query is built. Each lookup below likewise calls
            ' its Open routine just before a command is made from TableString or SqlCommandString,
            ' so that order must be kept.
            OpenInventory()
            Dim consqlite As New SQLiteConnection(SQLConnectionString)
            Dim sqliteReader As SQLiteDataReader
            Dim sqliteCmd As New SQLiteCommand("SELECT * FROM Inventory WHERE upper(itemid) = @ItemID", consqlite)
            sqliteCmd.Parameters.AddWithValue("@ItemID", Trim(UCase(Text1.Text)))
            consqlite.Open()

            sqliteReader = sqliteCmd.ExecuteReader()
            ' Every matching row overwrites the fields, so with duplicate ids the last row read
            ' wins. With no match the fields keep their previous contents and Exists stays False.
            While sqliteReader.Read()
                Text2.Text = sqliteReader("itemdescription")
                Text3.Text = sqliteReader("supplyprice")
                Text4.Text = sqliteReader("datesupplied")
                Combo1.Text = sqliteReader("Class")
                Combo2.Text = sqliteReader("supplierid")
                If sqliteReader("lsa") Then
                    ImgChk2.Visible = True
                    ImgUnChk2.Visible = False
                Else
                    ImgChk2.Visible = False
                    ImgUnChk2.Visible = True
                End If
                If sqliteReader("dtq") Then
                    ImgChk1.Visible = True
                    ImgUnChk1.Visible = False
                    ' When dtq is set, the stock and lsan boxes and their labels and checkboxes
                    ' are hidden. Otherwise they are shown again.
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
                Text12.Text = sqliteReader("invoicepath")
                Text13.Text = sqliteReader("stock")
                Text20.Text = sqliteReader("lsan")
                Text14.Text = sqliteReader("markup")
                Text8.Text = sqliteReader("comm")
                If sqliteReader("weighed") Then
                    ImgChk4.Visible = True
                    ImgUnChk4.Visible = False
                Else
                    ImgChk4.Visible = False
                    ImgUnChk4.Visible = True
                End If
                ' A found item puts the form into edit mode: the id box becomes read-only and a
                ' different set of buttons is shown.
                Exists = True
                Button18.Visible = False
                Button23.Visible = False
                Button24.Visible = False
                Button19.Visible = True
                Button17.Visible = True
                Button21.Visible = True
                Button5.Visible = True
                Text1.ReadOnly = True
                Text11.Text = "0"
                ' TIP, SERVICE and MODIFIER classes lock the class box and hide Button3 and
                ' Button2. Those buttons run the rename and delete handlers below, which also
                ' refuse these names.
                If Trim(UCase(Combo1.Text)) = "TIP" Or Trim(UCase(Combo1.Text)) = "SERVICE" Or Trim(UCase(Combo1.Text)) = "MODIFIER" Then
                    Combo1.Enabled = False
                    Button3.Visible = False
                    Button2.Visible = False
                Else
                    Combo1.Enabled = True
                    Button3.Visible = True
                    Button2.Visible = True
                End If
            End While
            sqliteReader.Close()

            consqlite.Close()
            ' The markup, supplier and recipe lookups run only when the Inventory row was found,
            ' because they use the class and supplier id it loaded.
            If Exists = True Then
                OpenMarkup()
                consqlite = New SQLiteConnection(SQLConnectionString)
                sqliteCmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(Class) = @Class", consqlite)
                sqliteCmd.Parameters.AddWithValue("@Class", Trim(UCase(Combo1.Text)))
                consqlite.Open()

                sqliteReader = sqliteCmd.ExecuteReader()
                While sqliteReader.Read()
                    Text15.Text = sqliteReader("tax")
                    ' Tax1EditCheck and Tax2EditCheck keep the tax values as loaded. tax2 is read
                    ' only while Text5 is showing.
                    Tax1EditCheck = Text15.Text
                    If Text5.Visible = True Then
                        Text5.Text = sqliteReader("tax2")
                        Tax2EditCheck = Text5.Text
                    End If

                    If sqliteReader("KitchenPrinter") Then
                        ImgChk5.Visible = True
                        ImgUnChk5.Visible = False
                    Else
                        ImgChk5.Visible = False
                        ImgUnChk5.Visible = True
                    End If
                    If sqliteReader("BarPrinter") Then
                        ImgChk6.Visible = True
                        ImgUnChk6.Visible = False
                    Else
                        ImgChk6.Visible = False
                        ImgUnChk6.Visible = True
                    End If
                End While
                sqliteReader.Close()

                consqlite.Close()

                OpenSupplier()
                consqlite = New SQLiteConnection(SQLConnectionString)
                sqliteCmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(supplierid) = @supplierid", consqlite)
                sqliteCmd.Parameters.AddWithValue("@supplierid", Trim(UCase(Combo2.Text)))
                consqlite.Open()

                sqliteReader = sqliteCmd.ExecuteReader()
                While sqliteReader.Read()
                    Text16.Text = sqliteReader("supplierweb")
                    Text17.Text = sqliteReader("supplierservice")
                    Text18.Text = sqliteReader("Comments")
                End While
                sqliteReader.Close()

                consqlite.Close()

                OpenRecipeDeductions()
                List2.Items.Clear()
                List3.Items.Clear()
                consqlite = New SQLiteConnection(SQLConnectionString)
                ' SqlCommandString is run as given and every row is scanned. The match of MainItem
                ' against the item id is done here in code, trimmed and case-insensitive.
                sqliteCmd = New SQLiteCommand(SqlCommandString, consqlite)
                consqlite.Open()

                sqliteReader = sqliteCmd.ExecuteReader()

                List2.BeginUpdate()
                List3.BeginUpdate()

                ' List2 and List3 are filled in step, so the ingredient at index n in List2 has
                ' its quantity at index n in List3. BeginUpdate and EndUpdate stop the lists from
                ' redrawing for each row.
                While sqliteReader.Read()
                    If UCase(Trim(sqliteReader("MainItem").ToString)) = UCase(Trim(Text1.Text)) Then
                        List2.Items.Add(Trim(sqliteReader("RecipeIngredient").ToString))
                        List3.Items.Add(Trim(sqliteReader("Qty").ToString))
                    End If
                End While

                List2.EndUpdate()
                List3.EndUpdate()
                sqliteReader.Close()

                consqlite.Close()
            End If
            Exists = False
        End If
        'This calculates the Cost and Price whenever the form is loaded and the marging does not change!
        If IsNumeric(Text3.Text) = True AndAlso IsNumeric(Text14.Text) = True Then
            If Val(Text3.Text) <> 0 Then
                Cost = CSng(Text3.Text)
            Else
                Cost = 0.0001
            End If

            Price = CSng(Text14.Text)
            Text19.Text = FormatNumber(Cost + (Cost * Price / 100), Decimals1)
        End If
        ' AutoComplete comes back only when AutoCompleteSetting is on. Timer1 is always
        ' re-enabled.
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Timer1.Enabled = True
        ' For modifier items the menu picker is shown and the printer checkboxes are hidden. List1
        ' is refilled with the menus whose modifier column equals this item id, compared trimmed
        ' and case-insensitive.
        If UCase(Trim(Combo1.Text)) = "MODIFIER" Then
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
            OpenModifiers()
            List1.Items.Clear()
            Dim consqlite As New SQLiteConnection(SQLConnectionString)
            Dim sqliteReader As SQLiteDataReader
            Dim sqliteCmd As New SQLiteCommand(SqlCommandString, consqlite)
            consqlite.Open()

            sqliteReader = sqliteCmd.ExecuteReader()

            List1.BeginUpdate()

            While sqliteReader.Read()
                If UCase(Trim(sqliteReader("modifier").ToString)) = UCase(Trim(Text1.Text)) Then
                    List1.Items.Add(Trim(sqliteReader("Menu").ToString))
                End If
            End While

            List1.EndUpdate()
            sqliteReader.Close()

            consqlite.Close()
            ' Combo3 shows this prompt as its text until a menu is picked.
            Combo3.Text = "Select menu(s) that apply to this modifier"
        End If
    End Sub

	''' <summary>
	''' Recalculates the price only while the user is typing in the markup box. Changes made from
	''' code, such as the load above or Text19_TextChanged, do not cascade back into Text19. The
	''' formula and the zero-cost swap match Text1_Leave. AutoComplete and Timer1 are restored on
	''' every change, focused or not.
	''' </summary>
	Private Sub Text14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text14.TextChanged
        If Text14.ContainsFocus = True Then
            AutoComplete = False

            Timer1.Enabled = False
            Dim Cost As Single
            Dim Price As Single
            If IsNumeric(Text3.Text) = True AndAlso IsNumeric(Text14.Text) = True Then
                If Val(Text3.Text) <> 0 Then
                    Cost = CSng(Text3.Text)
                Else
                    Cost = 0.0001
                End If

                Price = CSng(Text14.Text)
                Text19.Text = FormatNumber(Cost + (Cost * Price / 100), Decimals1)
            End If
        End If
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Reverses the markup calculation: markup = (price - cost) * 100 / cost. Cost 2.50 and price
    ''' 3.50 give 1.00 * 100 / 2.50 = 40. A zero cost becomes 0.0001, so price 3.50 then gives a
    ''' markup of about 3,499,900 rather than a division by zero. The result is written unformatted.
    ''' Because Text14 is not focused, its handler does not recompute Text19.
    ''' </summary>
    Private Sub Text19_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text19.TextChanged
        If Text19.ContainsFocus = True Then
            Dim Cost As Single
            Dim Price As Single
            Timer1.Enabled = False
            AutoComplete = False
            If IsNumeric(Text3.Text) = True AndAlso IsNumeric(Text19.Text) = True Then
                If Val(Text3.Text) <> 0 Then
                    Cost = CSng(Text3.Text)
                Else
                    Cost = 0.0001
                End If

                Price = CSng(Text19.Text)
                Text14.Text = ((Price - Cost) * 100) / Cost
            End If
        End If
    End Sub

	''' <summary>
	''' Typing a new cost clears the markup and price instead of recomputing them, so no stale value
	''' is left. The user enters one of them again and its handler derives the other.
	''' </summary>
	Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged
        If Text3.ContainsFocus Then
            Timer1.Enabled = False
            AutoComplete = False
            Text14.Text = ""
            Text19.Text = ""
        End If
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Timer1.Enabled = True
    End Sub

	''' <summary>
	''' Adds the chosen menu to List1 unless an entry already matches it, compared trimmed and
	''' case-insensitive, so a menu is never listed twice.
	''' </summary>
	Private Sub Combo3_SelectedValueChanged(sender As Object, e As EventArgs) Handles Combo3.SelectedValueChanged
        Dim x As Short
        Dim Exists As Boolean
        Exists = False
        For x = 0 To List1.Items.Count - 1
            If Trim(UCase(Compatibility.VB6.Support.GetItemString(List1, x))) = Trim(UCase(Combo3.SelectedItem)) Then Exists = True
        Next x
        If Exists = False Then
            List1.Items.Add(Trim(Combo3.SelectedItem))
        End If
    End Sub

	''' <summary>
	''' Text4 holds the supply date; clicking it shows the MonthView1 calendar.
	''' </summary>
	Private Sub Text4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text4.Click
        MonthView1.Visible = True

	End Sub

	''' <summary>
	''' The calendar stays open when focus moved into it, so a date can still be picked; otherwise
	''' it is hidden.
	''' </summary>
	Private Sub Text4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text4.Leave
		If MonthView1.Focused = False Then MonthView1.Visible = False
	End Sub

	''' <summary>
	''' Renames the selected class. Special classes, an empty box and the prompt text are refused.
	''' The new name is trimmed and uppercased. After confirmation it replaces the old name in the
	''' coupon class and inventory tables, which also rewrites past sales.
	''' </summary>
	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Trim(UCase(Combo1.Text)) <> "TIP" And Trim(UCase(Combo1.Text)) <> "SERVICE" And Trim(UCase(Combo1.Text)) <> "MODIFIER" And Trim(UCase(Combo1.Text)) <> "DELETED" And Trim(UCase(Combo1.Text)) <> "PARTIAL APPROVAL" And Trim(UCase(Combo1.Text)) <> "SERVICE CHARGE" Then
            If Trim(Combo1.Text) <> "" And Trim(Combo1.Text) <> "Select or create a new class" Then
                Dim i As Integer
                Dim NewClass As String
                Dim OldClass As String = Combo1.Text
                AutoComplete = False
                Timer1.Enabled = False
                Dim a As String
                Dim s As String
                Dim b As String
                a = "Please enter the new Class name (to replace " & Chr(34) & OldClass & Chr(34) & "):"
                b = ""
                NewClass = Trim(UCase(inputbox1(a, b)))
                ' CnclChck is read as the cancel flag of inputbox1. A cancelled or blank entry
                ' changes nothing.
                If CnclChck = False And Trim(NewClass) <> "" Then
                    a = "Are you sure you want to do this? This option will change the Class name, not only for all the future sales, but for the past ones as well!"
                    b = "Yes"
                    s = "No"
                    If msgboxYN(a, b, s, False) = "vbYes" Then
                        ' Only the first entry equal to the old name, case-sensitive, is removed.
                        ' Setting i to Count ends the loop after the removal.
                        For i = 0 To Combo1.Items.Count - 1
                            If Compatibility.VB6.Support.GetItemString(Combo1, i) = OldClass Then
                                Combo1.Items.RemoveAt(i)
                                i = Combo1.Items.Count
                            End If
                        Next i
                        OpenCouponClass()
                        Dim consqlite As New SQLiteConnection(SQLConnectionString)

                        Dim sqliteCmd As New SQLiteCommand(SqlCommandString, consqlite)
                        consqlite.Open()

                        ' The WHERE clause matches the trimmed old name exactly, so rows stored
                        ' with different case are not renamed.
                        sqliteCmd = New SQLiteCommand("UPDATE " & TableString & " SET class = @class WHERE class = @class2", consqlite)
                        sqliteCmd.Parameters.AddWithValue("@class", UCase(NewClass))
                        sqliteCmd.Parameters.AddWithValue("@class2", Trim(OldClass))
                        sqliteCmd.ExecuteNonQuery()

                        consqlite.Close()
                        OpenInventory()

                        consqlite = New SQLiteConnection(SQLConnectionString)

                        sqliteCmd = New SQLiteCommand(SqlCommandString, consqlite)
                        consqlite.Open()

                        sqliteCmd = New SQLiteCommand("UPDATE " & TableString & " SET class = @class WHERE class = @class2", consqlite)
                        sqliteCmd.Parameters.AddWithValue("@class", UCase(NewClass))
                        sqliteCmd.Parameters.AddWithValue("@class2", Trim(OldClass))
                        sqliteCmd.ExecuteNonQuery()

                        consqlite.Close()
                        OpenMarkup()

                        consqlite = New SQLiteConnection(SQLConnectionString)

                        sqliteCmd = New SQLiteCommand(SqlCommandString, consqlite)
                        consqlite.Open()

                        ' The count compares upper(class) with the uppercased new name, so an
                        ' existing row of any case counts.
                        Dim sqlCmdCnt As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(class) = @class", consqlite)
                        sqlCmdCnt.Parameters.AddWithValue("@class", UCase(NewClass))
                        Dim count As Integer
                        count = CInt(sqlCmdCnt.ExecuteScalar)
                        ' If the markup table already has a row for the new name, and the new name
                        ' differs from the old one, the old class's row is dropped and the existing
                        ' settings are kept. Otherwise (also a rename to the same name) the old row
                        ' is renamed, and the new name is added to Combo1 and put into its text.
                        If count > 0 And UCase(NewClass) <> Trim(UCase(OldClass)) Then
                            sqliteCmd = New SQLiteCommand("DELETE FROM " & TableString & " WHERE upper(class) = @Class", consqlite)
                            sqliteCmd.Parameters.AddWithValue("@Class", Trim(UCase(OldClass)))
                            sqliteCmd.ExecuteNonQuery()
                        Else
                            Combo1.Items.Add(NewClass)
                            Combo1.Text = ""
                            Combo1.SelectedText = NewClass

                            sqliteCmd = New SQLiteCommand("UPDATE " & TableString & " SET class = @class WHERE class = @class2", consqlite)
                            sqliteCmd.Parameters.AddWithValue("@class", UCase(NewClass))
                            sqliteCmd.Parameters.AddWithValue("@class2", Trim(OldClass))
                            sqliteCmd.ExecuteNonQuery()

                        End If
                        consqlite.Close()
                    End If
                End If
                ' Runs whether or not the rename was confirmed.
                If AutoCompleteSetting = True Then
                    AutoComplete = True
                End If
                Timer1.Enabled = True
            Else
                MsgBox("You must select a Class first in order to Edit it!", MsgBoxStyle.Critical, "Error")
                Combo1.Focus()
            End If
        Else
            MsgBox("This is a 'special' class, it cannot be edited!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected class by setting it to DELETED in the coupon class and inventory
    ''' tables, so items and past records still have a class. Special classes, an empty box and the
    ''' prompt text are refused.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(UCase(Combo1.Text)) <> "TIP" And Trim(UCase(Combo1.Text)) <> "SERVICE" And Trim(UCase(Combo1.Text)) <> "MODIFIER" And Trim(UCase(Combo1.Text)) <> "DELETED" And Trim(UCase(Combo1.Text)) <> "PARTIAL APPROVAL" And Trim(UCase(Combo1.Text)) <> "SERVICE CHARGE" Then
            If Trim(Combo1.Text) <> "" And Trim(Combo1.Text) <> "Select or create a new class" And Trim(UCase(Combo1.Text)) <> "DELETED" Then
                Dim i As Integer
                Timer1.Enabled = False
                AutoComplete = False
                Dim a As String
                Dim s As String
                Dim b As String
                a = "Are you sure you want to do this?" & vbCrLf & "This option will delete this Class name, not only for all future purposes, but also in the past instances where it could have been potentially used already!"
                b = "Yes"
                s = "No"
                If msgboxYN(a, b, s, False) = "vbYes" Then
                    'changing the past coupons with this item to not include it
                    OpenCouponClass()
                    Dim consqlite As New SQLiteConnection(SQLConnectionString)
                    Dim sqliteCmd As New SQLiteCommand(SqlCommandString, consqlite)
                    consqlite.Open()
                    ' Combo1.Text is trimmed but not uppercased, so this update is case-sensitive.
                    ' The markup delete below compares in uppercase instead.
                    sqliteCmd = New SQLiteCommand("UPDATE " & TableString & " SET class = @class WHERE class = @class2", consqlite)
                    sqliteCmd.Parameters.AddWithValue("@class", "DELETED")
                    sqliteCmd.Parameters.AddWithValue("@class2", Trim(Combo1.Text))
                    sqliteCmd.ExecuteNonQuery()

                    consqlite.Close()

                    OpenInventory()
                    consqlite = New SQLiteConnection(SQLConnectionString)
                    sqliteCmd = New SQLiteCommand(SqlCommandString, consqlite)
                    consqlite.Open()
                    sqliteCmd = New SQLiteCommand("UPDATE " & TableString & " SET class = @class WHERE class = @class2", consqlite)
                    sqliteCmd.Parameters.AddWithValue("@class", "DELETED")
                    sqliteCmd.Parameters.AddWithValue("@class2", Trim(Combo1.Text))
                    sqliteCmd.ExecuteNonQuery()

                    consqlite.Close()

                    OpenMarkup()
                    consqlite = New SQLiteConnection(SQLConnectionString)
                    sqliteCmd = New SQLiteCommand(SqlCommandString, consqlite)
                    consqlite.Open()

                    'Checking to see if a DELETED class already exists
                    Dim sqlCmdCnt As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(class) = @class", consqlite)
                    sqlCmdCnt.Parameters.AddWithValue("@class", "DELETED")
                    Dim count As Integer
                    count = CInt(sqlCmdCnt.ExecuteScalar)
                    ' Keeps a single DELETED markup row. If one exists, this class's row is
                    ' removed; otherwise this row becomes the DELETED row.
                    If count > 0 Then
                        sqliteCmd = New SQLiteCommand("DELETE FROM " & TableString & " WHERE upper(class) = @Class", consqlite)
                        sqliteCmd.Parameters.AddWithValue("@Class", Trim(UCase(Combo1.Text)))
                        sqliteCmd.ExecuteNonQuery()
                    Else
                        sqliteCmd = New SQLiteCommand("UPDATE " & TableString & " SET class = @class WHERE class = @class2", consqlite)
                        sqliteCmd.Parameters.AddWithValue("@class", "DELETED")
                        sqliteCmd.Parameters.AddWithValue("@class2", Trim(Combo1.Text))
                        sqliteCmd.ExecuteNonQuery()

                    End If
                    consqlite.Close()
                    ' Removes the first combo entry equal to the current text. Setting i to Count
                    ' ends the loop.
                    For i = 0 To Combo1.Items.Count - 1
                        If Compatibility.VB6.Support.GetItemString(Combo1, i) = Combo1.Text Then
                            Combo1.Items.RemoveAt(i)
                            i = Combo1.Items.Count
                        End If
                    Next i

                End If
                ' Button20's click handler runs after the prompt whether or not the deletion was
                ' confirmed.
                Button20_Click(Button20, New System.EventArgs())
                If AutoCompleteSetting = True Then
                    AutoComplete = True
                End If
                Timer1.Enabled = True
            Else
                MsgBox("You must select a Class first in order to Delete it!", MsgBoxStyle.Critical, "Error")
                Combo1.Focus()
            End If
        Else
            MsgBox("This is a 'special' class, it cannot be deleted!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub
End Class
