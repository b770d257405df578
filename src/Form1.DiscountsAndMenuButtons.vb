Imports System.Data.SQLite

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spreads a cash amount over the whole ticket. The amount becomes a percentage of the ticket
    ''' total, every row is discounted by that percentage, and the last row is then adjusted so the
    ''' row discounts add up to the amount typed.
    ''' </summary>
    Public Sub Discount3()

        Dim Answer As String
        Dim pass As String

        If DataGridView1.RowCount > 0 Then
            q1 = "Please input the Discount amount"
            q2 = "DISCOUNT"

            ' Answer starts as Nothing, which IsNumeric rejects, so the prompt always appears at
            ' least once and repeats until a number is typed. A cancel forces "0", which ends the
            ' loop.
            Do Until IsNumeric(Answer)
                Answer = inputbox1(q1, "")
                If CnclChck Then Answer = "0"
            Loop
            ' A zero is handled the same way as a cancel. CnclChck is cleared here so the next
            ' prompt starts fresh.
            If CnclChck Or Answer = "0" Then
                MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
                CnclChck = False
                Answer = "none"
            Else

                ' The amount cannot exceed Text4 plus Text3, the base the percentage is taken
                ' from. A larger amount exits with no row changed.
                If Answer <= CDbl(Text4.Text) + CDbl(Text3.Text) Then
                    ' Example: a base of 10.00 and an Answer of 1.00 give pass = 100 * 1.00 /
                    ' 10.00 = 10. Each value is rounded to Decimals1 places, and that rounding can
                    ' make the row discounts miss Answer.
                    pass = FormatNumber(100 * FormatNumber(Answer, Decimals1) / FormatNumber(CDbl(Text4.Text) + CDbl(Text3.Text), Decimals1), Decimals1)

                Else
                    MsgBox("The item(s) total is lower than the discount you are attempting to give!", MsgBoxStyle.Critical, "Error")
                    Text1.Focus()
                    Exit Sub
                End If

                Dim LastDescription As String
                ' SqlCommandString and TableString are read only after OpenSalesGrid runs, as
                ' before every sales-ticket query in this class.
                OpenSalesGrid()

                Dim ConnectionFour As New SQLiteConnection(SQLConnectionString)
                Dim CommandFour As New SQLiteCommand(SqlCommandString, ConnectionFour)
                ConnectionFour.Open()
                Dim ReadFour As SQLiteDataReader = CommandFour.ExecuteReader()

                Dim LastDiscount As String, LastPrice As String, LastItemNo As String, LastItemID As String
                ' Rows are updated on the same connection while the reader is still open. The
                ' values read from each row are the prices as they stood before that row's update.
                While ReadFour.Read()


                    ' Rows are keyed by the pair itemid and ItemNo. The price drops by the rounded
                    ' percentage of itself, and the description gets the sign and that amount
                    ' appended. For example, 3.34 at 10 percent loses 0.33 (0.334 rounded) and
                    ' becomes 3.01, tagged "0.33 Discount".
                    Dim ctCommand As New SQLiteCommand("UPDATE " & TableString & " SET price = @price, description = @description WHERE itemid = @itemid and ItemNo = @ItemNo", ConnectionFour)
                    ctCommand.Parameters.AddWithValue("@price", CDbl(ReadFour("price")) - FormatNumber((CDbl(ReadFour("price")) * CDbl(pass) / 100), Decimals1))
                    ctCommand.Parameters.AddWithValue("@description", ReadFour("description") & " | " & sign & " " & CDbl(FormatNumber(((CDbl(ReadFour("price")) * CDbl(pass)) / 100), Decimals1)) & " Discount")

                    ctCommand.Parameters.AddWithValue("@itemid", ReadFour("ItemID"))


                    ctCommand.Parameters.AddWithValue("@ItemNo", ReadFour("ItemNo"))

                    ctCommand.ExecuteNonQuery()

                    ' These variables are overwritten on every pass, so after the loop they hold
                    ' only the last row read: its key, original price, rounded discount and
                    ' original description.
                    LastItemID = ReadFour("ItemID")
                    LastItemNo = ReadFour("ItemNo")

                    LastDiscount = FormatNumber(((CDbl(ReadFour("price")) * CDbl(pass)) / 100), Decimals1)
                    LastPrice = ReadFour("price")
                    LastDescription = ReadFour("description")

                End While

                ' d keeps the total as it stood before RefreshPrices. Afterwards, d minus the new
                ' Text4 plus Text3 is compared with Answer to find how far the row discounts
                ' missed it.
                Dim d As String = CDbl(Text4.Text) + CDbl(Text3.Text)

                DataGridView1.Refresh()

                RefreshPrices()
                Dim VP1 As Single

                ' Example: rows of 3.33, 3.33 and 3.34 at 10 percent each lose 0.33. If the
                ' refreshed totals then read 9.01, the applied discount is 0.99, which is below
                ' the Answer of 1.00, so the ElseIf branch runs. When the applied amount equals
                ' Answer exactly, neither branch runs.
                If Answer < (CDbl(d) - (CDbl(Text4.Text) + CDbl(Text3.Text))) Then


                    ' Too much was taken. The last row is priced as its original price minus its
                    ' own discount plus the overshoot, and its label shows its discount minus the
                    ' overshoot.
                    VP1 = CDbl(LastPrice) - LastDiscount + ((CDbl(d) - (CDbl(Text4.Text) + CDbl(Text3.Text))) - CDbl(Answer))


                    ' The price and description are rebuilt from the saved originals, so the new
                    ' label replaces the one written in the loop instead of adding to it.
                    Dim ctCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET price = @price, description = @description WHERE itemid = @itemid and ItemNo = @ItemNo", ConnectionFour)

                    ctCommand2.Parameters.AddWithValue("@price", CDbl(FormatNumber(VP1, Decimals1)))
                    ctCommand2.Parameters.AddWithValue("@description", LastDescription & " | " & sign & " " & LastDiscount - ((CDbl(d) - (CDbl(Text4.Text) + CDbl(Text3.Text))) - CDbl(Answer)) & " Discount")

                    ctCommand2.Parameters.AddWithValue("@itemid", LastItemID)


                    ctCommand2.Parameters.AddWithValue("@ItemNo", LastItemNo)

                    ctCommand2.ExecuteNonQuery()

                ElseIf Answer > (CDbl(d) - (CDbl(Text4.Text) + CDbl(Text3.Text))) Then

                    ' Too little was taken. The shortfall comes off the last row, so 3.34 - 0.33 -
                    ' 0.01 = 3.00, and its label reads 0.33 + 0.01 = 0.34.
                    VP1 = CDbl(LastPrice) - LastDiscount - (CDbl(Answer) - (CDbl(d) - (CDbl(Text4.Text) + CDbl(Text3.Text))))
                    Dim ctCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET price = @price, description = @description WHERE itemid = @itemid and ItemNo = @ItemNo", ConnectionFour)

                    ctCommand2.Parameters.AddWithValue("@price", CDbl(FormatNumber(VP1, Decimals1)))
                    ctCommand2.Parameters.AddWithValue("@description", LastDescription & " | " & sign & " " & LastDiscount + (CDbl(Answer) - (CDbl(d) - (CDbl(Text4.Text) + CDbl(Text3.Text)))) & " Discount")

                    ctCommand2.Parameters.AddWithValue("@itemid", LastItemID)


                    ctCommand2.Parameters.AddWithValue("@ItemNo", LastItemNo)

                    ctCommand2.ExecuteNonQuery()

                End If
                ' The totals are refreshed a second time so that the correction to the last row
                ' shows.
                ReadFour.Close()
                ConnectionFour.Close()
                DataGridView1.Refresh()
                RefreshPrices()

            End If

        Else

            ' Reached only when the grid has no rows. Nothing is prompted and nothing is written.
            MsgBox("The sales ticket is empty, there are no products/services entered to discount!", MsgBoxStyle.Critical, "Error")

        End If
        Text1.Focus()

    End Sub
    ''' <summary>
    ''' Applies one percentage to every row of the ticket, rounding each row's discount to Decimals1
    ''' places and tagging each description with the percentage as typed.
    ''' </summary>
    Public Sub Discount2()


        Dim Answer As String

        If DataGridView1.RowCount > 0 Then
            q1 = "Please input the (%) Discount"
            ' Uses the same prompt loop as Discount3: it repeats until the entry is numeric, and a
            ' cancel or 0 aborts without touching the ticket.
            Do Until IsNumeric(Answer)
                Answer = inputbox1(q1, "")
                If CnclChck Then Answer = "0"
            Loop
            If CnclChck Or Answer = "0" Then
                MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
                CnclChck = False
                Answer = "none"
            Else

                OpenSalesGrid()

                Dim ConnectionFour As New SQLiteConnection(SQLConnectionString)
                Dim CommandFour As New SQLiteCommand(SqlCommandString, ConnectionFour)
                ConnectionFour.Open()
                Dim ReadFour As SQLiteDataReader = CommandFour.ExecuteReader()

                ' Example: a price of 19.99 at 10 percent gives 1.999, which rounds to 2.00 with
                ' two decimals, so the row becomes 17.99 and gains "| 10% Discount". Each run
                ' works from the current price and appends to the current description, so repeated
                ' discounts compound.
                While ReadFour.Read()


                    Dim ctCommand As New SQLiteCommand("UPDATE " & TableString & " SET price = @price, description = @description WHERE itemid = @itemid and ItemNo = @ItemNo", ConnectionFour)
                    ctCommand.Parameters.AddWithValue("@price", CDbl(ReadFour("price")) - FormatNumber((CDbl(ReadFour("price")) * CDbl(Answer) / 100), Decimals1))
                    ctCommand.Parameters.AddWithValue("@description", ReadFour("description") & " | " & Answer & "% Discount")

                    ctCommand.Parameters.AddWithValue("@itemid", ReadFour("ItemID"))


                    ctCommand.Parameters.AddWithValue("@ItemNo", ReadFour("ItemNo"))

                    ctCommand.ExecuteNonQuery()

                End While


                ReadFour.Close()
                ConnectionFour.Close()
                DataGridView1.Refresh()
                RefreshPrices()

            End If

        Else

            MsgBox("The sales ticket is empty, there are no products/services entered to discount!", MsgBoxStyle.Critical, "Error")

        End If
        Text1.Focus()

    End Sub
    ''' <summary>
    ''' Re-prices the single item whose number is in Text6 by a percentage. It first requires LogIn
    ''' to match an employee with pass3 set, or the setup's managerpass.
    ''' </summary>
    Public Sub Discount1()


        OpenEmployee()
        result = False
        Dim ConnectionFive As New SQLiteConnection(SQLConnectionString)
        ' LogIn is compared against EmpPass, and pass3 must be true. Any returned row sets result
        ' to True.
        Dim CommandFive As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass3 = @pass", ConnectionFive)
        CommandFive.Parameters.AddWithValue("@LogIn", LogIn)
        CommandFive.Parameters.AddWithValue("@pass", True)
        ConnectionFive.Open()
        Dim ReadFive As SQLiteDataReader = CommandFive.ExecuteReader()
        Dim dtFive As New DataTable(TableString)
        dtFive.Load(ReadFive)

        BindingSource1.DataSource = dtFive
        Dim viewFive As DataRowView = BindingSource1.Current
        If BindingSource1.Count > 0 Then
            result = True
        End If


        ReadFive.Close()
        ConnectionFive.Close()
        ' The second check reads the first setup row and grants access when its managerpass equals
        ' LogIn. Either check alone is enough, and neither one can clear the other.
        OpenSetupNT()
        ConnectionFive = New SQLiteConnection(SQLConnectionString)
        CommandFive = New SQLiteCommand(SqlCommandString, ConnectionFive)
        ConnectionFive.Open()
        ReadFive = CommandFive.ExecuteReader()
        dtFive = New DataTable(TableString)
        dtFive.Load(ReadFive)

        BindingSource1.DataSource = dtFive
        viewFive = BindingSource1.Current


        If viewFive.Row("managerpass") = LogIn Then
            result = True
        End If


        ReadFive.Close()
        ConnectionFive.Close()

        If result Then
            q1 = "Please input the (%) Discount"

            ' A non-numeric entry sets dscnt to "0" and ends the work without changing the ticket
            ' or Button11.
            dscnt = inputbox1(q1, "")


            If IsNumeric((dscnt)) = False Then
                dscnt = "0"
                MsgBox("Discont must be a numeric value!", MsgBoxStyle.Critical, "Error")
            Else
                ' While the discount is pending, Button11 shows the percentage in WhiteSmoke over
                ' the PictureBox4 image. The reset further down restores White and PictureBox3.
                Button11.Text = dscnt & "%"
                Button11.ForeColor = Color.WhiteSmoke
                Button11.BackgroundImage = PictureBox4.Image


                ' When Text6 holds no number, this whole block is skipped. Button11 then keeps
                ' showing the percentage and dscnt keeps its value after the method returns.
                If IsNumeric(Trim(Text6.Text)) Then

                    Dim Found As Boolean = False

                    Dim LookInCode As String = "none"


                    ' This first load only tests whether the ticket has any rows. The rows are
                    ' loaded again below for the update.
                    OpenSalesGrid()
                    ConnectionFive = New SQLiteConnection(SQLConnectionString)
                    CommandFive = New SQLiteCommand(SqlCommandString, ConnectionFive)
                    ConnectionFive.Open()
                    ReadFive = CommandFive.ExecuteReader()
                    dtFive = New DataTable(TableString)
                    dtFive.Load(ReadFive)

                    BindingSource1.DataSource = dtFive
                    viewFive = BindingSource1.Current
                    Dim SalesEmpty As Boolean

                    If BindingSource1.Count > 0 Then
                        SalesEmpty = False
                    Else
                        SalesEmpty = True
                    End If

                    ReadFive.Close()
                    ConnectionFive.Close()

                    If SalesEmpty = False Then
                        If Text6.Text <> "" And IsNumeric(Text6.Text) = True Then

                            OpenSalesGrid()
                            ConnectionFive = New SQLiteConnection(SQLConnectionString)
                            CommandFive = New SQLiteCommand(SqlCommandString, ConnectionFive)
                            ConnectionFive.Open()
                            ReadFive = CommandFive.ExecuteReader()
                            dtFive = New DataTable(TableString)
                            dtFive.Load(ReadFive)

                            BindingSource1.DataSource = dtFive
                            viewFive = BindingSource1.Current

                            ' Every row whose itemno text equals Text6 is re-priced, and its
                            ' description is left as it was. Example: 20 at 15 percent gives 20 -
                            ' 20 * 15 / 100 = 17, stored rounded to Decimals1. The UPDATE matches
                            ' on itemno alone, so all rows sharing that number get the value
                            ' computed from the current row.
                            For Each viewFive In BindingSource1
                                If viewFive.Row("itemno").ToString = Text6.Text And Found = False Then

                                    LookInCode = viewFive.Row("price") - viewFive.Row("price") * CDbl(dscnt) / 100

                                    Dim ctCommand As New SQLiteCommand("UPDATE " & TableString & " SET price = @price WHERE itemno= @itemno", ConnectionFive)
                                    ctCommand.Parameters.AddWithValue("@price", CDbl(FormatNumber(LookInCode, Decimals1)))
                                    ctCommand.Parameters.AddWithValue("@itemno", Text6.Text)
                                    ctCommand.ExecuteNonQuery()

                                End If
                            Next
                            ReadFive.Close()
                            ConnectionFive.Close()


                            ' The totals are reset to zero, formatted for Decimals1, before
                            ' RefreshPrices runs. If Decimals1 is neither 2 nor 3, these text
                            ' boxes keep their old text. Text6 is emptied for the next entry.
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
                            Text6.Text = ""
                            DataGridView1.Refresh()

                            RefreshPrices()


                        End If
                    Else

                        MsgBox("The sales ticket is empty, there are no products/services entered to re-price!", MsgBoxStyle.Critical, "Error")
                        Text6.Text = ""

                    End If

                    ' The pending state is cleared on both the re-priced path and the empty-ticket
                    ' path: dscnt returns to 0 and Button11 returns to "Discount", White and the
                    ' PictureBox3 image.
                    dscnt = 0
                    Button11.Text = "Discount"
                    Button11.ForeColor = Color.White
                    Button11.BackgroundImage = PictureBox3.Image
                End If

            End If
        Else

            ' Shown when neither access check matched. No discount prompt appears.
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If
        Text1.Focus()
        ' RefreshDataGridView runs on every path, including after access is denied.
        RefreshDataGridView()

    End Sub



#Region "MENU BUTTONS"

    ''' <summary>
    ''' The button drops one pixel for Pause(0.04) and then returns, as a press effect.
    ''' </summary>
    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1

        ' ForeColor carries the menu state. This button's ClickSubMenu routine runs only when it
        ' is White, and each other menu button that is WhiteSmoke gets its ShowSubMenu routine
        ' called. MainSubMenu is set before any of these calls.
        MainSubMenu = Button18.Text


        If Button18.ForeColor = Color.White Then
            ClickSubMenuButton18()

        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()

        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()

        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()

        End If

        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()

        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()

        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()

        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()

        End If

        ' Both panels are refreshed after every click, whatever the button colours were.
        RefreshQuickButtons()
        RefreshModifiers()

    End Sub
    ''' <summary>
    ''' Follows the same sequence as Button18: the press effect, MainSubMenu, the Click routine when
    ''' this button is White, the Show routine for each other button that is WhiteSmoke, then both
    ''' refreshes.
    ''' </summary>
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1

        MainSubMenu = Button17.Text


        If Button17.ForeColor = Color.White Then
            ClickSubMenuButton17()

        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()

        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()

        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()

        End If

        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()

        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()

        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()

        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()

        End If
        RefreshQuickButtons()
        RefreshModifiers()

    End Sub
    ''' <summary>
    ''' Follows the same sequence as Button18, with Button20 as the clicked button and the other
    ''' seven checked for WhiteSmoke.
    ''' </summary>
    Private Sub Button20_Click(sender As System.Object, e As System.EventArgs) Handles Button20.Click
        Button20.Top = Button20.Top + 1
        Pause(0.04)
        Button20.Top = Button20.Top - 1

        MainSubMenu = Button20.Text

        If Button20.ForeColor = Color.White Then
            ClickSubMenuButton20()

        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()

        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()

        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()

        End If

        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()

        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()

        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()

        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()

        End If
        RefreshQuickButtons()
        RefreshModifiers()

    End Sub
    ''' <summary>
    ''' Follows the same sequence as Button18, with Button19 as the clicked button.
    ''' </summary>
    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1

        MainSubMenu = Button19.Text

        If Button19.ForeColor = Color.White Then
            ClickSubMenuButton19()

        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()

        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()

        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()

        End If

        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()

        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()

        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()

        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()

        End If
        RefreshQuickButtons()
        RefreshModifiers()

    End Sub
    ''' <summary>
    ''' Follows the same sequence as Button18, with Button21 as the clicked button.
    ''' </summary>
    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click
        Button21.Top = Button21.Top + 1
        Pause(0.04)
        Button21.Top = Button21.Top - 1

        MainSubMenu = Button21.Text


        If Button21.ForeColor = Color.White Then
            ClickSubMenuButton21()

        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()

        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()

        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()

        End If

        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()

        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()

        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()

        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()

        End If

        RefreshQuickButtons()
        RefreshModifiers()

    End Sub
    ''' <summary>
    ''' Follows the same sequence as Button18, with Button22 as the clicked button. Here too, the
    ''' Show routines run before RefreshQuickButtons and RefreshModifiers.
    ''' </summary>
    Private Sub Button22_Click(sender As System.Object, e As System.EventArgs) Handles Button22.Click
        Button22.Top = Button22.Top + 1
        Pause(0.04)
        Button22.Top = Button22.Top - 1

        MainSubMenu = Button22.Text


        If Button22.ForeColor = Color.White Then
            ClickSubMenuButton22()

        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()

        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()

        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()

        End If

        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()

        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()

        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()

        End If

        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()

        End If


        RefreshQuickButtons()
        RefreshModifiers()

    End Sub


#End Region

End Class
