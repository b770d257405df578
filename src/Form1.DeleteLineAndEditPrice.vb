Imports System.Data.SQLite
Imports ADODB
Imports Microsoft.Office.Interop
Imports ADO = ADODB
Imports System.Data.Common
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PrinterSettings

Partial Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Shifts the button down one pixel for Pause(0.04) and then back, which gives a visible
        ' press effect before any database work starts.
        Button5.Top = Button5.Top + 1
        Pause(0.04)
        Button5.Top = Button5.Top - 1
        Dim LnCounter As Boolean
        Dim CLTCtr As Short
        Dim CLTCtr1 As Short
        If DataGridView1.SelectedRows.Count > 0 Then
            If Trim(Text6.Text) = "" Then
                Text6.Text = DataGridView1.CurrentRow.Index + 1
                Text6.Text = Trim(Text6.Text)
            End If
        Else
            If DataGridView1.Rows.Count = 1 Then
                Text6.Text = 1 'make it sometimes dificult to cancel item.
            End If
        End If
        ' Each Open... call comes right before the queries that use TableString or
        ' SqlCommandString, so that those queries read the table that the call has just chosen.
        OpenSalesGrid()
        Dim cn As SQLiteConnection
        Dim cmd As SQLiteCommand
        Dim reader As SQLiteDataReader
        Dim chekLn As Integer
        Dim foundln As Boolean
        Dim accessput As Boolean
        cn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString, cn)
        cn.Open()
        chekLn = CInt(cmd.ExecuteScalar())
        cn.Close()
        ' LnCounter True means the sales table has no rows. That case skips everything and shows
        ' the empty-ticket error at the end.
        If chekLn > 0 Then
            LnCounter = False
        Else
            LnCounter = True
        End If
        If LnCounter = False Then
            ' TipReceiptFooterVar True takes the approval path: access check, reason prompt and a
            ' log row, then removal. False takes the direct removal path further down, with no
            ' approval and no log.
            If TipReceiptFooterVar = True Then
                'The Manager Override basic logic begin:
                ' 1) Verify which Employee has logged-on ONLY and check to see whether this employee has enabled manager override access.
                OpenEmployee()
                ' The first grant: any Employee row whose EmpPass equals LogIn and whose pass14
                ' flag is true. BindingSource1.Count only needs to be above zero; the row's
                ' contents are not read.
                accessput = False
                cn = New SQLiteConnection(SQLConnectionString)
                cmd = New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass14 = @pass", cn)
                cmd.Parameters.AddWithValue("@LogIn", LogIn)
                cmd.Parameters.AddWithValue("@pass", True)
                cn.Open()
                reader = cmd.ExecuteReader()
                Dim t As New DataTable(TableString)
                Dim rowView As DataRowView
                t.Load(reader)
                BindingSource1.DataSource = t
                rowView = CType(BindingSource1.Current, DataRowView)
                If BindingSource1.Count > 0 Then
                    accessput = True
                End If
                reader.Close()
                cn.Close()
                'if the employee doesn't have manager override access, has it been revoked or did the user just leave the company; then, check against the current Manager login for override access.
                OpenSetupNT()
                ' The second grant: only the current (first) row of the setup query is checked. If
                ' its managerpass equals LogIn, access is given even when the employee check
                ' failed.
                cn = New SQLiteConnection(SQLConnectionString)
                cmd = New SQLiteCommand(SqlCommandString, cn)
                cn.Open()
                reader = cmd.ExecuteReader()
                t = New DataTable(TableString)
                t.Load(reader)
                BindingSource1.DataSource = t
                rowView = CType(BindingSource1.Current, DataRowView)
                If rowView.Row.Item("managerpass") = LogIn Then
                    accessput = True
                End If
                reader.Close()
                cn.Close()
                'Manager Override basic logic end.
                If accessput = True Then
                    Dim intRowIndex As Integer
                    Dim hr As String
                    ' Converts the 1-based line number to a grid row index, so Text6 "3" gives row
                    ' 2. Column 1 of that row supplies the item text for the prompt and the log.
                    If IsNumeric(Trim(Text6.Text)) = False Then
                        Text6.Text = ""
                        Text1.Focus()
                        Exit Sub
                    End If
                    intRowIndex = CShort(Trim(Text6.Text) - 1)
                    'ask for a reason why this item is being canceled.
                    If Trim(EmpFN & EmpLN) = "" Then
                        inputbox1("Cancelled " & Trim(DataGridView1.Item(1, intRowIndex).Value) & ", after it was printed on a receipt, on " & Now() & ", approved by Manager.", "TYPE REASON FOR CANCELLATION HERE...")
                        hr = "Manager"
                    Else
                        inputbox1("Cancelled " & Trim(DataGridView1.Item(1, intRowIndex).Value) & ", after it was printed on a receipt, on " & Now() & ", approved by " & EmpFN & " " & EmpLN & ".", "TYPE REASON FOR CANCELLATION HERE...")
                        hr = EmpFN & " " & EmpLN
                    End If
                    ' A blank reason is replaced by the prompt's own placeholder text, so the
                    ' Reason column is never written empty.
                    If Trim(inputbox1Result) = "" Then
                        inputbox1Result = "TYPE REASON FOR CANCELLATION HERE..."
                    End If
                    OpenDeletedOrders()
                    cn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand(SqlCommandString, cn)
                    cn.Open()
                    ' The log row stores the time, the approver, the invoice number and the item
                    ' text. It is written before the line is looked up, so it is kept even when
                    ' no sales row matches.
                    cmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Employee, Table1, Item, Reason) VALUES (@DT, @Employee, @Table1, @Item, @Reason)", cn)
                    cmd.Parameters.AddWithValue("@DT", Date.Now)
                    cmd.Parameters.AddWithValue("@Employee", hr)
                    cmd.Parameters.AddWithValue("@Table1", "Invoice#: " & invoiceid)
                    cmd.Parameters.AddWithValue("@Item", Trim(DataGridView1.Item(1, intRowIndex).Value))
                    cmd.Parameters.AddWithValue("@Reason", inputbox1Result)
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    foundln = False
                    ' Removal runs only for a non-empty numeric line number. Otherwise the method
                    ' falls through to the refresh with nothing removed.
                    If Not Text6.Text = "" And IsNumeric(Text6.Text) = True Then
                        ' Resets slots 0 to 10 of array1, so array1 must already hold at least 11
                        ' elements. Slot 0 receives the line's qty and slot 3 its ItemID.
                        For CLTCtr = 0 To 10
                            array1(CLTCtr) = ""
                        Next
                        CLTCtr = 1
                        OpenSalesGrid()
                        cn = New SQLiteConnection(SQLConnectionString)
                        ' Matches upper(itemno) against the typed text. If several rows match, the
                        ' last one read supplies qty and ItemID.
                        cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(itemno) = @itemno", cn)
                        cmd.Parameters.AddWithValue("@itemno", Text6.Text)
                        cn.Open()
                        reader = cmd.ExecuteReader()
                        Do While reader.Read
                            array1(0) = reader("qty")
                            array1(3) = reader("ItemID")
                            foundln = True
                        Loop
                        If foundln = True Then
                            ' The delete reuses the connection that the reader still has open. The
                            ' reader is closed only after the renumbering.
                            cmd = New SQLiteCommand("DELETE FROM " & TableString & " WHERE itemno = @itemno", cn)
                            cmd.Parameters.AddWithValue("@itemno", Text6.Text)
                            cmd.ExecuteNonQuery()
                            For CLTCtr1 = CShort(Text6.Text) To CShort(DataGridView1.RowCount)
                                cmd = New SQLiteCommand("UPDATE " & TableString & " SET itemno = @itemno WHERE itemno = @itemno2", cn)
                                cmd.Parameters.AddWithValue("@itemno", CLTCtr1)
                                cmd.Parameters.AddWithValue("@itemno2", CLTCtr1 + 1)
                                cmd.ExecuteNonQuery()
                            Next
                            k = DataGridView1.RowCount - 1
                        End If
                        reader.Close()
                        cn.Close()
                        Text6.Text = ""
                        If foundln = True Then
                            DataGridView1.Refresh()
                            ' Puts the cancelled quantity back into the sold item's stock. Only
                            ' rows with dtq = 0 for that ItemID are changed.
                            OpenInventory()
                            cn = New SQLiteConnection(SQLConnectionString)
                            cn.Open()
                            Dim command As SQLiteCommand
                            command = New SQLiteCommand("UPDATE " & TableString & " SET stock = stock + @stock WHERE itemid = @itemid and dtq = @dtq", cn)
                            command.Parameters.AddWithValue("@stock", array1(0))
                            command.Parameters.AddWithValue("@itemid", array1(3))
                            command.Parameters.AddWithValue("@dtq", 0)
                            command.ExecuteNonQuery()
                            cn.Close()
                            OpenRecipeDeductions()
                            Dim ItemDesc As String
                            Dim ItemDesc1 As String
                            cn = New SQLiteConnection(SQLConnectionString)
                            ' Recipe rows are keyed by MainItem, so the ItemID is trimmed and
                            ' upper-cased before the lookup.
                            cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE MainItem = @MainItem", cn)
                            cmd.Parameters.AddWithValue("@MainItem", Trim(UCase(array1(3))))
                            cn.Open()
                            reader = cmd.ExecuteReader()
                            ' Builds two parallel "~"-joined lists from the recipe rows. Rows
                            ' (FLOUR, 0.2) and (EGG, 1) give "FLOUR~EGG" and "0.2~1". ItemDesc
                            ' starts as Nothing, and Trim turns that into "", so the first row is
                            ' added without a leading "~".
                            While reader.Read
                                If Trim(ItemDesc) = "" Then
                                    ItemDesc = reader("RecipeIngredient")
                                    ItemDesc1 = reader("Qty")
                                Else
                                    ItemDesc = ItemDesc & "~" & reader("RecipeIngredient")
                                    ItemDesc1 = ItemDesc1 & "~" & reader("Qty")
                                End If
                            End While
                            reader.Close()
                            ' An item with no recipe rows leaves ItemDesc empty, and no ingredient
                            ' stock is touched.
                            If Trim(ItemDesc) <> "" Then
                                Dim ItemGrid() As String
                                Dim ItemGridQty() As String
                                ItemGrid = Trim(ItemDesc).Split("~"c)
                                ItemGridQty = Trim(ItemDesc1).Split("~"c)
                                Dim ctr As Integer
                                ' Each ingredient gets back the cancelled qty times its recipe
                                ' qty, so 3 sold at 0.2 each returns 0.6. Unlike the main item,
                                ' there is no dtq filter here. A failed update for one ingredient
                                ' is swallowed, and the loop goes on to the next.
                                For ctr = 0 To UBound(ItemGrid)
                                    OpenInventory()
                                    Dim command2 As SQLiteCommand
                                    command2 = New SQLiteCommand("UPDATE " & TableString & " SET  stock = stock + @stock WHERE itemID = @itemID", cn)
                                    command2.Parameters.AddWithValue("@stock", CDbl(array1(0)) * CDbl(ItemGridQty(ctr)))
                                    command2.Parameters.AddWithValue("@itemID", ItemGrid(ctr))
                                    Try
                                        command2.ExecuteNonQuery()
                                    Catch ex As Exception
                                    End Try
                                Next
                            End If
                            cn.Close()
                        End If
                    End If
                    ' Clears the line number on both the success and the not-found paths, so the
                    ' next cancel starts from the grid selection again.
                    Text6.Text = ""
                    DataGridView1.Refresh()
                    RefreshPrices()
                    ' When the grid shows no rows, the receipt flag is reset, so later cancels on
                    ' a new ticket take the direct path without approval.
                    If DataGridView1.Rows.Count = 0 Then
                        TipReceiptFooterVar = False
                    End If
                Else
                    ' Without either grant, nothing is logged, removed or restocked.
                    MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                End If
            Else
                ' Same lookup, delete, renumber, stock return and ingredient return as the
                ' approval path, but with no access check and no cancellation log.
                foundln = False
                If Not Text6.Text = "" And IsNumeric(Text6.Text) = True Then
                    For CLTCtr = 0 To 10
                        array1(CLTCtr) = ""
                    Next
                    CLTCtr = 1
                    OpenSalesGrid()
                    cn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(itemno) = @itemno", cn)
                    cmd.Parameters.AddWithValue("@itemno", Text6.Text)
                    cn.Open()
                    reader = cmd.ExecuteReader()
                    Do While reader.Read
                        array1(0) = reader("qty")
                        array1(3) = reader("ItemID")
                        foundln = True
                    Loop
                    If foundln = True Then
                        cmd = New SQLiteCommand("DELETE FROM " & TableString & " WHERE itemno = @itemno", cn)
                        cmd.Parameters.AddWithValue("@itemno", Text6.Text)
                        cmd.ExecuteNonQuery()
                        For CLTCtr1 = CShort(Text6.Text) To CShort(DataGridView1.RowCount)
                            cmd = New SQLiteCommand("UPDATE " & TableString & " SET itemno = @itemno WHERE itemno = @itemno2", cn)
                            cmd.Parameters.AddWithValue("@itemno", CLTCtr1)
                            cmd.Parameters.AddWithValue("@itemno2", CLTCtr1 + 1)
                            cmd.ExecuteNonQuery()
                        Next
                        k = DataGridView1.RowCount - 1
                    End If
                    reader.Close()
                    cn.Close()
                    Text6.Text = ""
                    If foundln = True Then
                        DataGridView1.Refresh()
                        OpenInventory()
                        cn = New SQLiteConnection(SQLConnectionString)
                        cn.Open()
                        Dim command As SQLiteCommand
                        command = New SQLiteCommand("UPDATE " & TableString & " SET stock = stock + @stock WHERE itemid = @itemid and dtq = @dtq", cn)
                        command.Parameters.AddWithValue("@stock", array1(0))
                        command.Parameters.AddWithValue("@itemid", array1(3))
                        command.Parameters.AddWithValue("@dtq", 0)
                        command.ExecuteNonQuery()
                        cn.Close()
                        OpenRecipeDeductions()
                        Dim ItemDesc As String
                        Dim ItemDesc1 As String
                        cn = New SQLiteConnection(SQLConnectionString)
                        cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE MainItem = @MainItem", cn)
                        cmd.Parameters.AddWithValue("@MainItem", Trim(UCase(array1(3))))
                        cn.Open()
                        reader = cmd.ExecuteReader()
                        While reader.Read
                            If Trim(ItemDesc) = "" Then
                                ItemDesc = reader("RecipeIngredient")
                                ItemDesc1 = reader("Qty")
                            Else
                                ItemDesc = ItemDesc & "~" & reader("RecipeIngredient")
                                ItemDesc1 = ItemDesc1 & "~" & reader("Qty")
                            End If
                        End While
                        reader.Close()
                        If Trim(ItemDesc) <> "" Then
                            Dim ItemGrid() As String
                            Dim ItemGridQty() As String
                            ItemGrid = Trim(ItemDesc).Split("~"c)
                            ItemGridQty = Trim(ItemDesc1).Split("~"c)
                            Dim ctr As Integer
                            For ctr = 0 To UBound(ItemGrid)
                                OpenInventory()
                                Dim command2 As SQLiteCommand
                                command2 = New SQLiteCommand("UPDATE " & TableString & " SET  stock = stock + @stock WHERE itemID = @itemID", cn)
                                command2.Parameters.AddWithValue("@stock", CDbl(array1(0)) * CDbl(ItemGridQty(ctr)))
                                command2.Parameters.AddWithValue("@itemID", ItemGrid(ctr))
                                Try
                                    command2.ExecuteNonQuery()
                                Catch ex As Exception
                                End Try
                            Next
                        End If
                        cn.Close()
                    End If
                End If
                Text6.Text = ""
                DataGridView1.Refresh()
                RefreshPrices()
                If DataGridView1.Rows.Count = 0 Then
                    TipReceiptFooterVar = False
                End If
            End If
        Else
            ' Shown when the count query found no rows. Text6 is cleared so that a stale line
            ' number does not carry over.
            MsgBox("The sales ticket is empty, there are no products/services entered!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            Text6.Text = ""
        End If
        ' Focus always returns to Text1. The grid is rebound from the database on every outcome,
        ' so renumbered lines show up in order.
        Text1.Focus()
        RefreshDataGridView()
    End Sub
    Private Sub RefreshDataGridView()
        OpenSalesGrid()
        Dim cn As SQLiteConnection
        Dim reader As SQLiteDataReader
        cn = New SQLiteConnection(SQLConnectionString)
        Dim command As SQLiteCommand
        command = New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        reader = command.ExecuteReader()
        Dim t As New DataTable(TableString)
        Dim rowView As DataRowView
        t.Load(reader)
        BindingSource2.DataSource = t
        BindingSource2.Sort = "ItemNo ASC"
        DataGridView1.DataSource = BindingSource2
        rowView = CType(BindingSource2.Current, DataRowView)
        DataGridView1.Refresh()
        reader.Close()
        cn.Close()
        DataGridView1.ClearSelection()
    End Sub
    ''' <summary>
    ''' Re-prices one ticket line. It resolves the line number the same way as the cancel button.
    ''' Access is granted by the pass1 flag on the logged-on employee or by a match with the setup
    ''' managerpass. It then confirms the ticket has rows, asks for a numeric price, and writes it
    ''' to that line.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Top = Button6.Top + 1
        Pause(0.04)
        Button6.Top = Button6.Top - 1
        If DataGridView1.SelectedRows.Count > 0 Then
            If Trim(Text6.Text) = "" Then
                Text6.Text = DataGridView1.CurrentRow.Index + 1
                Text6.Text = Trim(Text6.Text)
            End If
        Else
            If DataGridView1.Rows.Count = 1 Then
                Text6.Text = 1 'make it sometimes dificult to cancel item.
            End If
        End If
        OpenEmployee()
        result = False
        Dim cn As SQLiteConnection
        Dim cmd As SQLiteCommand
        Dim reader As SQLiteDataReader
        cn = New SQLiteConnection(SQLConnectionString)
        ' This grant checks the pass1 flag, a different flag from the pass14 used for post-receipt
        ' cancellation.
        cmd = New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass1 = @pass", cn)
        cmd.Parameters.AddWithValue("@LogIn", LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        cn.Open()
        reader = cmd.ExecuteReader()
        Dim t As New DataTable(TableString)
        Dim rowView As DataRowView
        t.Load(reader)
        BindingSource1.DataSource = t
        rowView = CType(BindingSource1.Current, DataRowView)
        If BindingSource1.Count > 0 Then
            result = True
        End If
        reader.Close()
        cn.Close()
        'if the employee doesn't have manager override access, has it been revoked or did the user just leave the company; then, check against the current Manager login for override access.
        OpenSetupNT()
        cn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        reader = cmd.ExecuteReader()
        t = New DataTable(TableString)
        t.Load(reader)
        BindingSource1.DataSource = t
        rowView = CType(BindingSource1.Current, DataRowView)
        ' As in the cancel button, only the first setup row's managerpass is compared with LogIn.
        If rowView.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        reader.Close()
        cn.Close()
        If result = True Then
            Dim cnclresult As Boolean
            cnclresult = False
            Dim LnCounter As Boolean
            Dim ResultOf As String
            ResultOf = "none"
            ' The ticket counts as empty when the sales query returns no rows to BindingSource1.
            OpenSalesGrid()
            cn = New SQLiteConnection(SQLConnectionString)
            cmd = New SQLiteCommand(SqlCommandString, cn)
            cn.Open()
            reader = cmd.ExecuteReader()
            t = New DataTable(TableString)
            t.Load(reader)
            BindingSource1.DataSource = t
            rowView = CType(BindingSource1.Current, DataRowView)
            If BindingSource1.Count > 0 Then
                LnCounter = False
            Else
                LnCounter = True
            End If
            reader.Close()
            cn.Close()
            If LnCounter = False Then
                ' Without a numeric line number, nothing happens and no message is shown.
                If Not Text6.Text = "" And IsNumeric(Text6.Text) = True Then
                    Dim pricing1 As String = "Please input a new price for this item:"
                    ' ResultOf starts as "none", so the prompt is shown at least once. It repeats
                    ' until the input is numeric. When CnclChck is set, ResultOf is forced to "0"
                    ' so that the loop can exit.
                    While IsNumeric(ResultOf) = False
                        ResultOf = inputbox1(pricing1, "")
                        If CnclChck = True Then
                            ResultOf = "0"
                        End If
                    End While
                    ' A cancelled prompt shows a message and resets CnclChck to False, so the next
                    ' prompt does not exit at once. The price is left unchanged.
                    If CnclChck = True Then
                        MsgBox("Operation Canceled!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Operation Canceled!")
                        CnclChck = False
                        ResultOf = "none"
                    Else
                        Dim command As SQLiteCommand
                        ' Reopens the connection and reruns the sales query into BindingSource1.
                        ' The price update then runs while that reader is still open.
                        cn.Open()
                        reader = cmd.ExecuteReader()
                        t = New DataTable(TableString)
                        t.Load(reader)
                        BindingSource1.DataSource = t
                        rowView = CType(BindingSource1.Current, DataRowView)
                        ' The SalesGrid table is named directly here, and the line is matched by
                        ' itemno against Text6.
                        command = New SQLiteCommand("UPDATE SalesGrid SET price = @price WHERE itemno = @itemno", cn)
                        ' The input is first formatted to Decimals1 decimal places and then
                        ' converted to Double. With Decimals1 = 2, "2.5" becomes "2.50" and is
                        ' stored as 2.5.
                        command.Parameters.AddWithValue("@price", CDbl(FormatNumber(ResultOf, Decimals1)))
                        command.Parameters.AddWithValue("@itemno", Text6.Text)
                        If cnclresult = False Then
                            command.ExecuteNonQuery()
                        End If
                        reader.Close()
                        cn.Close()
                        Text6.Text = ""
                        DataGridView1.Refresh()
                        ' RefreshPrices runs after the update, so ticket totals reflect the new
                        ' price. The grid is not rebound here.
                        RefreshPrices()
                    End If
                End If
            Else
                MsgBox("The sales ticket is empty, there are no products/services entered to re-price!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text6.Text = ""
            End If
        Else
            ' Without either grant, no price prompt is shown.
            MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
        End If
        Text1.Focus()
    End Sub
End Class
