Partial Friend Class Form53
    Inherits System.Windows.Forms.Form

    '#############################################################################
    Private Sub ImgCom19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom19.Click
        ' Swapping ImgCom19 for its ClkImgCom19 twin for 0.04 seconds gives a pressed look, and
        ' both images are put back before any work starts, so the tile always ends in its normal
        ' state.
        ImgCom19.Visible = False
        ClkImgCom19.Visible = True
        Pause(0.04)
        ImgCom19.Visible = True
        ClkImgCom19.Visible = False
        ' Auto-complete is switched off so the label's caption goes into Text1 exactly as written
        ' and is not expanded while the simulated entry runs.
        AutoComplete = False
        Text1.Text = LblCom19.Text
        ' A Return key press fed to Text1_KeyPress makes the tile act as if the caption had been
        ' typed into Text1 and Enter pressed, so all entry handling stays in that one handler.
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        ' AutoComplete is restored only when AutoCompleteSetting is on; with the setting off it
        ' stays False after the click.
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom2.Click
        ' Same press-and-enter routine as the other command tiles, here submitting the caption of
        ' LblCom2.
        ImgCom2.Visible = False
        ClkImgCom2.Visible = True
        Pause(0.04)
        ImgCom2.Visible = True
        ClkImgCom2.Visible = False
        AutoComplete = False
        Text1.Text = LblCom2.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom20.Click
        ' Tile 20 submits LblCom20's caption; each handler names its own image, clicked image and
        ' label, so the numbers of all three must match.
        ImgCom20.Visible = False
        ClkImgCom20.Visible = True
        Pause(0.04)
        ImgCom20.Visible = True
        ClkImgCom20.Visible = False
        AutoComplete = False
        Text1.Text = LblCom20.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom21_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom21.Click
        ' Tile 21 gives the press feedback, then sends LblCom21's text through the same Enter path
        ' in Text1_KeyPress.
        ImgCom21.Visible = False
        ClkImgCom21.Visible = True
        Pause(0.04)
        ImgCom21.Visible = True
        ClkImgCom21.Visible = False
        AutoComplete = False
        Text1.Text = LblCom21.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom22.Click
        ' Text1 is overwritten, so anything half-typed there is replaced by LblCom22's caption
        ' before the simulated Enter.
        ImgCom22.Visible = False
        ClkImgCom22.Visible = True
        Pause(0.04)
        ImgCom22.Visible = True
        ClkImgCom22.Visible = False
        AutoComplete = False
        Text1.Text = LblCom22.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom23.Click
        ' Tile 23 sends LblCom23's caption, and Text1 itself is passed as the sender, as a real
        ' key press in that box would give.
        ImgCom23.Visible = False
        ClkImgCom23.Visible = True
        Pause(0.04)
        ImgCom23.Visible = True
        ClkImgCom23.Visible = False
        AutoComplete = False
        Text1.Text = LblCom23.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom24_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom24.Click
        ' Tile 24 sends LblCom24's caption through the same route.
        ImgCom24.Visible = False
        ClkImgCom24.Visible = True
        Pause(0.04)
        ImgCom24.Visible = True
        ClkImgCom24.Visible = False
        AutoComplete = False
        Text1.Text = LblCom24.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom3.Click
        ' Tile 3 of the quick-entry set; its caption becomes Text1's text and is entered at once.
        ImgCom3.Visible = False
        ClkImgCom3.Visible = True
        Pause(0.04)
        ImgCom3.Visible = True
        ClkImgCom3.Visible = False
        AutoComplete = False
        Text1.Text = LblCom3.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom4.Click
        ' Tile 4 follows the shared pattern with LblCom4's caption.
        ImgCom4.Visible = False
        ClkImgCom4.Visible = True
        Pause(0.04)
        ImgCom4.Visible = True
        ClkImgCom4.Visible = False
        AutoComplete = False
        Text1.Text = LblCom4.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom5.Click
        ' Tile 5 follows the shared pattern with LblCom5's caption.
        ImgCom5.Visible = False
        ClkImgCom5.Visible = True
        Pause(0.04)
        ImgCom5.Visible = True
        ClkImgCom5.Visible = False
        AutoComplete = False
        Text1.Text = LblCom5.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub ImgCom6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom6.Click
        ' Tile 6 follows the shared pattern with LblCom6's caption.
        ImgCom6.Visible = False
        ClkImgCom6.Visible = True
        Pause(0.04)
        ImgCom6.Visible = True
        ClkImgCom6.Visible = False
        AutoComplete = False
        Text1.Text = LblCom6.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Nudging the button down one pixel and back gives click feedback; most buttons on this
        ' form open with the same step.
        Button5.Top = Button5.Top + 1
        Pause(0.04)
        Button5.Top = Button5.Top - 1

        ' WaiterCopy takes the ticked state of the check image ImgChk3 and is the value stored
        ' below.
        Dim WaiterCopy As Boolean
        If ImgChk3.Visible = True Then
            WaiterCopy = True
        Else
            WaiterCopy = False
        End If
        ' OpenSetup6 comes first because the connection and the UPDATE below are built from
        ' SQLConnectionString and TableString, which are read only after that call.
        OpenSetup6()

        Dim sqLiteConnection1 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)

        Dim TopCommand As New System.Data.SQLite.SQLiteCommand(SqlCommandString, sqLiteConnection1)
        sqLiteConnection1.Open()
        ' The UPDATE has no WHERE clause, so every row of the table gets the same WaiterCopy
        ' value.
        Dim updateCommand As New System.Data.SQLite.SQLiteCommand("UPDATE " + TableString +
                                 " SET WaiterCopy = @WaiterCopy",
                                 sqLiteConnection1)
        updateCommand.Parameters.AddWithValue("@WaiterCopy", WaiterCopy)
        updateCommand.ExecuteNonQuery()
        sqLiteConnection1.Close()

        ' The form closes first, then Form51 refreshes its tables and puts focus on its Button3,
        ' handing control back to Form51.
        Me.Close()
        Form51.RefreshTables()
        Form51.Button3.Focus()
    End Sub
    '#############################################################################
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Timer1 is stopped for the whole reload and started again at the end, so its ticks stay
        ' off while the lists and stock are being changed.
        Timer1.Enabled = False
        Button10.Top = Button10.Top + 1
        Pause(0.04)
        Button10.Top = Button10.Top - 1
        CnclChck = False

        Form1.Button7_Click(ImgCom3, New System.EventArgs())

        Dim i As Short
        i = 0
        ' All five lists are cleared so the entries added below start at index 0 and stay aligned:
        ' List2 holds the quantity and List4 the item ID of the same line.
        List1.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()

        OpenTableGrid()
        Dim sqLiteConnection1 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)

        Dim TopCommand As New System.Data.SQLite.SQLiteCommand(SqlCommandString, sqLiteConnection1)

        Dim readSqlCommand As System.Data.SQLite.SQLiteDataReader
        sqLiteConnection1.Open()
        ' Every row of the table grid is read, and the filter is applied in the loop by comparing
        ' the stored tablename, which is not trimmed, with the trimmed Text3.
        readSqlCommand = TopCommand.ExecuteReader()

        List2.BeginUpdate()
        List4.BeginUpdate()

        Do While readSqlCommand.Read()

            If readSqlCommand("tablename").ToString = Trim(Text3.Text) Then
                List2.Items.Add(readSqlCommand("qty").ToString)
                List4.Items.Add(readSqlCommand("ItemID").ToString)

            End If
        Loop

        List2.EndUpdate()
        List4.EndUpdate()

        readSqlCommand.Close()
        sqLiteConnection1.Close()

        ' An empty List2 means the table has no stored lines, so nothing is restocked or reloaded
        ' and the user is told to place the order first.
        If List2.Items.Count > 0 Then

            ' FromTable and FromTableNo are set before the lines are replayed, so they are already
            ' in place while Form1 handles each line.
            FromTable = True
            FromTableNo = Trim(Text3.Text)

            For i = 0 To List2.Items.Count - 1

                ' OpenInventory is called again on every pass, ahead of the connection, because
                ' the UPDATE is built from TableString.
                OpenInventory()

                Dim sqLiteConnection2 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)

                Dim TopCommand2 As New System.Data.SQLite.SQLiteCommand(SqlCommandString, sqLiteConnection2)

                sqLiteConnection2.Open()

                ' Each line's quantity is added back to stock for inventory rows with the trimmed,
                ' uppercased item ID and dtq = 0; for example a line of qty 2 for "coke" raises
                ' the stock of item COKE by 2. Rows with any other dtq are left unchanged.
                Dim updateCommand As New System.Data.SQLite.SQLiteCommand("UPDATE " + TableString +
                                             " SET stock = stock + @stock WHERE itemid = @itemid and dtq = @dtq",
                                             sqLiteConnection2)
                updateCommand.Parameters.AddWithValue("@stock", GetItemString(List2, i))
                updateCommand.Parameters.AddWithValue("@itemid", UCase(Trim(GetItemString(List4, i))))
                updateCommand.Parameters.AddWithValue("@dtq", 0)

                updateCommand.ExecuteNonQuery()


                sqLiteConnection2.Close()

            Next

            ' Lines are replayed into Form1 in the order they were read, so Form1 rebuilds the
            ' order one line at a time.
            For i = 0 To List2.Items.Count - 1
                AutoComplete = False
                ' Service charge lines are recognised by their first 14 lowercase characters and
                ' are not entered as items. The amount passed on starts at character 16 with
                ' length Len − 16: for "Service Charge 12.5%" (20 characters) that is Mid(…, 16,
                ' 4), giving "12.5".
                If Microsoft.VisualBasic.Left(Trim(LCase(GetItemString(List4, i))), 14) = "service charge" Then

                    Form1.ForcedServiceCharge(Mid(Trim(LCase(GetItemString(List4, i))), 16, Len(Trim(GetItemString(List4, i))) - 16))
                Else

                    ' The quantity is set first, then the item ID, and only then is Enter
                    ' simulated on Form1.Text1_KeyPress with no sender, so the pair is handled as
                    ' one typed entry.
                    Form1.Text7.Text = GetItemString(List2, i)
                    Form1.Text1.Text = GetItemString(List4, i)
                    Form1.Text1_KeyPress(Nothing, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
                End If
                If AutoCompleteSetting = True Then AutoComplete = True
            Next

            ' The employee lookup runs only when the server number in Text4 differs from
            ' salesperson, and EmpNumber is matched against the trimmed Text4.
            If salesperson <> Trim(Text4.Text) Then
                salesperson = Trim(Text4.Text)

                OpenEmployee()

                Dim sqLiteConnection As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)

                Dim sqLiteCommand As New System.Data.SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE EmpNumber = @EmpNumber", sqLiteConnection)
                sqLiteCommand.Parameters.AddWithValue("@EmpNumber", salesperson)

                Dim readSqlCommand2 As System.Data.SQLite.SQLiteDataReader

                sqLiteConnection.Open()

                readSqlCommand2 = sqLiteCommand.ExecuteReader()
                ' Only the first matching row is read; if no employee matches, EmpFN and EmpLN
                ' keep whatever they held before, although salesperson has already changed.
                Do While readSqlCommand2.Read()
                    EmpFN = readSqlCommand2("empfn")
                    EmpLN = readSqlCommand2("empln")
                    Exit Do
                Loop
                readSqlCommand2.Close()

                sqLiteConnection.Close()

            End If

            table1 = Trim(Text3.Text)
            CloseAllFormsBut1()
        Else
            MsgBox("The order has to be Placed/Printed first in order to use this function!", MsgBoxStyle.Critical, "Place Order first")
        End If
        Timer1.Enabled = True
    End Sub
    '#############################################################################
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Timer1.Enabled = False

        Button12.Top = Button12.Top + 1
        Pause(0.04)
        Button12.Top = Button12.Top - 1

        ' Form36 is used through its default instance, so the table number and Text4 value copied
        ' into it are the ones it shows; Activate brings it forward even if it was already open.
        Dim form As Form36
        form = Form36
        form.Text3.Text = Text3.Text
        form.Text4.Text = Text4.Text
        form.Show()
        form.Activate()

        Timer1.Enabled = True
    End Sub
    '#############################################################################
    Public Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Timer1 is turned off while the view is built, and it is turned back on at the end.
        Timer1.Enabled = False

        Button4.Top = Button4.Top + 1

        Dim n As Integer
        Dim i As Short
        Dim found As Boolean

        Pause(0.04)
        Button4.Top = Button4.Top - 1


        n = 0

        OpenTableGrid()
        Dim sqLiteConnection1 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)

        ' Rows come ordered by TableName then ItemNo, so this table's lines arrive in line-number
        ' order; the table filter itself is applied in the loop.
        Dim TopCommand As New System.Data.SQLite.SQLiteCommand("SELECT* FROM " + TableString + " ORDER BY TableName, ItemNo", sqLiteConnection1)

        Dim readSqlCommand As System.Data.SQLite.SQLiteDataReader
        sqLiteConnection1.Open()
        readSqlCommand = TopCommand.ExecuteReader()

        List1.BeginUpdate()
        List2.BeginUpdate()
        List3.BeginUpdate()
        List4.BeginUpdate()
        Do While readSqlCommand.Read()

            If readSqlCommand("tablename").ToString = Trim(Text3.Text) Then

                ' n counts this table's lines and becomes the 1-based number shown in List1. The
                ' lists are cleared only on the first match, so a table with no rows leaves the
                ' old lists, Button2 and Button28's caption untouched.
                n = n + 1
                If n = 1 Then

                    ' Hiding Button2 and captioning Button28 "Cancel Line" switches Button28_Click
                    ' into its cancel branch, which works on stored lines.
                    Button2.Visible = False
                    Button28.Text = "Cancel Line"
                    List1.Items.Clear()
                    List2.Items.Clear()
                    List3.Items.Clear()
                    List4.Items.Clear()

                End If

                List1.Items.Add(CStr(n))
                List2.Items.Add(readSqlCommand("qty").ToString)
                List4.Items.Add(readSqlCommand("ItemID").ToString)
                ' vieword marks that a stored order is now on screen, and Button9 sets it back to
                ' False.
                vieword = True

            End If
        Loop

        readSqlCommand.Close()
        sqLiteConnection1.Close()

        ' Descriptions are looked up line by line, and List3 gets an entry only when a matching
        ' ItemID is found, which is what keeps it aligned with List1, List2 and List4.
        For i = 0 To List1.Items.Count - 1

            found = False

            OpenInventory()
            Dim sqLiteConnection2 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)

            Dim TopCommand2 As New System.Data.SQLite.SQLiteCommand(SqlCommandString, sqLiteConnection2)

            Dim readSqlCommand2 As System.Data.SQLite.SQLiteDataReader
            sqLiteConnection2.Open()
            readSqlCommand2 = TopCommand2.ExecuteReader()

            Do While readSqlCommand2.Read()
                ' Both sides are trimmed and uppercased, so "coke " and "COKE" match; the scan
                ' stops at the first match.
                If Trim(UCase(GetItemString(List4, i))) = Trim(UCase(readSqlCommand2("ItemID").ToString)) Then

                    List3.Items.Add(readSqlCommand2("itemdescription").ToString)
                    found = True

                    Exit Do

                End If
            Loop

            readSqlCommand2.Close()
            sqLiteConnection2.Close()

            ' A line whose item no longer exists in inventory ends the view: the rows with that
            ' item ID are deleted and all lists are emptied before returning.
            If found = False Then

                OpenTableGrid()
                Dim sqLiteConnection4 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                Dim TopCommand4 As New System.Data.SQLite.SQLiteCommand(SqlCommandString, sqLiteConnection4)


                sqLiteConnection4.Open()

                ' The DELETE filters only on itemid, so rows with that item ID are removed for
                ' every table name, not just the one shown.
                Dim updateCommand4 As New System.Data.SQLite.SQLiteCommand("DELETE FROM " + TableString +
                                             " WHERE itemid = @itemid",
                                             sqLiteConnection4)
                updateCommand4.Parameters.AddWithValue("@itemid", Trim(UCase(GetItemString(List4, i))))
                updateCommand4.ExecuteNonQuery()
                sqLiteConnection4.Close()


                List1.Items.Clear()
                List2.Items.Clear()
                List3.Items.Clear()
                List4.Items.Clear()
                List5.Items.Clear()
                ' EndUpdate is called here as well because the method leaves early, and each
                ' BeginUpdate above needs its match.
                List1.EndUpdate()
                List2.EndUpdate()
                List3.EndUpdate()
                List4.EndUpdate()

                Timer1.Enabled = True
                Exit Sub
            End If
        Next

        List1.EndUpdate()
        List2.EndUpdate()
        List3.EndUpdate()
        List4.EndUpdate()

        Timer1.Enabled = True

    End Sub

    '#############################################################################
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        Timer1.Enabled = False
        Button9.Top = Button9.Top + 1
        Pause(0.04)
        Button9.Top = Button9.Top - 1
        ' Resets the screen to new-order mode: Button2 comes back and Button28's caption returns
        ' to "Delete a Line", which selects the delete branch of Button28_Click.
        Button2.Visible = True

        Button28.Text = "Delete a Line"
        ' k goes back to 1, and Button28's delete branch lowers it by one for each removed line.
        k = 1
        List1.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()
        Text1.Text = ""
        Text2.Text = ""
        Text7.Text = "1"
        vieword = False
        Timer1.Enabled = True
    End Sub
    '#############################################################################
    Private Sub ImgCom7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom7.Click
        ' Tile 7 follows the shared pattern with LblCom7's caption.
        ImgCom7.Visible = False
        ClkImgCom7.Visible = True
        Pause(0.04)
        ImgCom7.Visible = True
        ClkImgCom7.Visible = False
        AutoComplete = False
        Text1.Text = LblCom7.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then AutoComplete = True

    End Sub
    '#############################################################################
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Timer1.Enabled = False
        Button28.Top = Button28.Top + 1
        Pause(0.04)
        Button28.Top = Button28.Top - 1
        Dim i As Short
        Dim j As Short
        Dim temp As Boolean

        ' With a single line there is nothing to choose, so the line number is forced to 1.
        If List1.Items.Count = 1 Then Text2.Text = 1
        ' Non-numeric input skips both branches and leaves Text2 as typed; only the focus and
        ' timer steps at the end run.
        If IsNumeric(Text2.Text) = True Then

            If Button28.Text = "Delete a Line" Then


                ' Text2 holds a 1-based line number, so j is its 0-based index: entering 3 gives j
                ' = 2.
                j = Trim(Text2.Text) - 1

                ' Numbers outside the range from 1 to the line count change nothing.
                If j >= 0 And j < List1.Items.Count Then
                    If j < List1.Items.Count Then
                        For i = j To List1.Items.Count - 1
                            SetItemString(List1, i, i)

                        Next
                    End If

                    ' The same index is removed from all five lists, so each list must hold an
                    ' entry at j; k drops by one to match.
                    List1.Items.RemoveAt(j)
                    List2.Items.RemoveAt(j)
                    List3.Items.RemoveAt(j)
                    List4.Items.RemoveAt(j)
                    List5.Items.RemoveAt(j)
                    k = k - 1
                End If
            Else
                If Button28.Text = "Cancel Line" Then
                    '############################################################################################################################
                    'the code for deleted orders
                    '############################################################################################################################

                    'check manager's password whether it has access to this function.

                    OpenEmployee()
                    ' Access is granted by either of two checks: an Employee row whose EmpPass
                    ' equals LogIn and whose pass14 flag is true, or LogIn equal to managerpass in
                    ' the first settings row.
                    temp = False

                    Dim conn As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                    Dim cmd As New System.Data.SQLite.SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass14 = @pass", conn)
                    cmd.Parameters.AddWithValue("@LogIn", LogIn)
                    cmd.Parameters.AddWithValue("@pass", True)
                    conn.Open()

                    Dim readSqlCommand As System.Data.SQLite.SQLiteDataReader
                    readSqlCommand = cmd.ExecuteReader()

                    Dim table As New DataTable(TableString)
                    ' The rows are loaded into a DataTable and bound to BindingSource1 only so
                    ' they can be counted; any row at all sets temp.
                    table.Load(readSqlCommand)
                    BindingSource1.DataSource = table
                    Dim currentRowView As DataRowView = CType(BindingSource1.Current, DataRowView)

                    If BindingSource1.Count > 0 Then
                        temp = True
                    End If
                    readSqlCommand.Close()
                    conn.Close()

                    ' The second check runs even when the first one has already passed; it can
                    ' only set temp, never clear it.
                    OpenSetupNT()
                    conn = New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                    cmd = New System.Data.SQLite.SQLiteCommand(SqlCommandString, conn)
                    conn.Open()
                    readSqlCommand = cmd.ExecuteReader()
                    table = New DataTable(TableString)
                    table.Load(readSqlCommand)
                    BindingSource1.DataSource = table
                    currentRowView = CType(BindingSource1.Current, DataRowView)
                    ' Only the first row of the settings table, reached through
                    ' BindingSource1.Current, is compared.
                    If currentRowView.Row("managerpass") = LogIn Then
                        temp = True

                    End If
                    readSqlCommand.Close()
                    conn.Close()

                    If temp = True Then


                        ' j is recomputed from Text2 in the same way as in the delete branch,
                        ' turning the 1-based number into a 0-based index.
                        j = Trim(Text2.Text) - 1
                        If j >= 0 And j < List1.Items.Count Then

                        Dim Name1 As String

                        ' When no employee name is loaded, the approver is recorded as "Manager";
                        ' otherwise EmpFN and EmpLN, which Button10 fills when the server changes,
                        ' are joined with a space.
                        If Trim(EmpFN + EmpLN) = "" Then

                            inputbox1("Cancelled " + Trim(GetItemString(List4, j)) + " order, on " + CStr(Now()) + ", approved by Manager.", "TYPE REASON FOR CANCELLATION HERE...")
                            Name1 = "Manager"

                        Else

                            inputbox1("Cancelled " + Trim(GetItemString(List4, j)) + " order, on " + CStr(Now()) + ", approved by " + EmpFN + " " + EmpLN + ".", "TYPE REASON FOR CANCELLATION HERE...")
                            Name1 = EmpFN + " " + EmpLN
                        End If
                        ' A blank reason is replaced by the placeholder text, so the log never
                        ' stores an empty Reason.
                        If Trim(inputbox1Result) = "" Then inputbox1Result = "TYPE REASON FOR CANCELLATION HERE..."
                        ' The cancellation is written to the deleted-orders log before the line is
                        ' removed, with the current time, the approver name, the untrimmed table
                        ' text and the trimmed item ID.
                        OpenDeletedOrders()

                        Dim sqLiteConnection2 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                        Dim sqLiteCommand2 As New System.Data.SQLite.SQLiteCommand(SqlCommandString, sqLiteConnection2)

                        sqLiteConnection2.Open()

                        sqLiteCommand2 = New System.Data.SQLite.SQLiteCommand("INSERT INTO " + TableString + " (DT, Employee, Table1, Item, Reason) VALUES (@DT, @Employee, @Table1, @Item, @Reason)", sqLiteConnection2)
                        sqLiteCommand2.Parameters.AddWithValue("@DT", Date.Now)
                        sqLiteCommand2.Parameters.AddWithValue("@Employee", Name1)
                        sqLiteCommand2.Parameters.AddWithValue("@Table1", Text3.Text)
                        sqLiteCommand2.Parameters.AddWithValue("@Item", Trim(GetItemString(List4, j)))
                        sqLiteCommand2.Parameters.AddWithValue("@Reason", inputbox1Result)
                        sqLiteCommand2.ExecuteNonQuery()
                        sqLiteConnection2.Close()



                        OpenTableGrid()
                        Dim sqLiteConnection1 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                        sqLiteConnection1.Open()

                        ' Line number, table, quantity and item ID must all match, so only the
                        ' chosen line is deleted even when the same item appears on several lines.
                        Dim updateCommand As New System.Data.SQLite.SQLiteCommand("DELETE FROM " + TableString +
                                                     " WHERE itemno = @itemno and tablename = @tablename and qty = @qty and ItemID = @ItemID",
                                                     sqLiteConnection1)
                        updateCommand.Parameters.AddWithValue("@itemno", GetItemString(List1, j))
                        updateCommand.Parameters.AddWithValue("@tablename", Trim(Text3.Text))
                        updateCommand.Parameters.AddWithValue("@qty", GetItemString(List2, j))
                        updateCommand.Parameters.AddWithValue("@ItemID", Trim(UCase(GetItemString(List4, j))))
                        updateCommand.ExecuteNonQuery()

                        'save identity for each record...
                        ' tell sql to revise itemno starting at 1 for tablename

                        Dim i2 As Short
                        Dim StringIn As String

                        Dim TopCommand2 As New System.Data.SQLite.SQLiteCommand("SELECT * FROM " + TableString +
                                             " WHERE tablename = @tablename ORDER BY itemno",
                                             sqLiteConnection1)
                        TopCommand2.Parameters.AddWithValue("@tablename", Trim(Text3.Text))

                        Dim readSqlCommand2a As System.Data.SQLite.SQLiteDataReader
                        readSqlCommand2a = TopCommand2.ExecuteReader()

                        Do While readSqlCommand2a.Read()

                            i2 = i2 + 1

                            StringIn = readSqlCommand2a("IdentityColumn").ToString

                            ' Each update runs on the same connection while the reader over that
                            ' table is still open.
                            Dim updateCommand2 As New System.Data.SQLite.SQLiteCommand("UPDATE " + TableString +
                                               " SET itemno = @itemno WHERE IdentityColumn = @IdentityColumn",
                                               sqLiteConnection1)
                            updateCommand2.Parameters.AddWithValue("@itemno", i2)
                            updateCommand2.Parameters.AddWithValue("@IdentityColumn", StringIn)
                            updateCommand2.ExecuteNonQuery()

                        Loop

                        ' Button9_Click clears the screen and Button4_Click reloads the table, so
                        ' the view shows the renumbered lines; Button4_Click also turns Timer1
                        ' back on.
                        Button9_Click(Button9, New System.EventArgs())
                        Button4_Click(Button4, New System.EventArgs())

                        readSqlCommand2a.Close()
                        sqLiteConnection1.Close()
                        End If
                    Else
                        MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")

                    End If
                End If
            End If

            ' Text2 is cleared after either branch, including the access-denied path, so the next
            ' line number starts empty.
            Text2.Text = ""
        End If
        Text1.Focus()
        Timer1.Enabled = True
    End Sub
End Class
