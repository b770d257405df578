Imports System.Data.SQLite
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form53
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pages the 24-slot quick-item grid back by one page. A first pass finds the row position of
    ''' the item now shown on LblCom1. A second pass of the same command then redraws the grid from
    ''' 24 rows before that position. On the first page no match qualifies, so nothing changes.
    ''' </summary>
    Private Sub Button31_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button31.Click
        ' The query below is built from TableString after this call, so keep the call first so the
        ' query sees the state it leaves.
        OpenQuickButtons()
        ' checkbutton makes the grid clear happen once, on the first row of the second pass.
        Dim checkbutton As Boolean
        Dim conn As New SQLiteConnection(SQLConnectionString)
        ' Rows are ordered by ButtonOrder, then ButtonName, in the same way as Button30_Click, so
        ' both pagers count positions over the same sequence.
        Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu ORDER BY ButtonOrder,ButtonName", conn)
        cmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        conn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader()
        Dim i As Integer
        Dim j As Boolean
        Dim k As Integer
        ' i counts the rows that get a slot; rows named none are not counted.
        While dr.Read()
            If Trim(LCase(dr("ButtonName").ToString)) <> "none" Then i = i + 1
            ' The match only counts past row 24, since the first page has nothing earlier to show.
            ' Example: if LblCom1 holds the name at row 49, then k = 25 and the grid is redrawn
            ' from row 25. The comparison is trimmed and case-sensitive, and the first qualifying
            ' duplicate wins.
            If Trim(LblCom1.Text) = Trim(dr("ButtonName").ToString) And i > 24 Then
                j = True
                k = i - 24
                ' i is reset so the second pass counts positions from 1 again.
                i = 0
                Exit While
            End If
        End While
        ' A data reader is forward-only, so this one is closed and the command is executed again
        ' to start over from row 1.
        dr.Close()
        If j Then ''show next 24 buttons
            Dim drB As SQLiteDataReader = cmd.ExecuteReader()
            While drB.Read()
                If Trim(LCase(drB("ButtonName").ToString)) <> "none" Then i = i + 1
                ' All 24 slots are hidden before the first add so nothing from the current page
                ' lingers.
                If checkbutton = False Then
                    HideQuickButton1()
                    HideQuickButton2()
                    HideQuickButton3()
                    HideQuickButton4()
                    HideQuickButton5()
                    HideQuickButton6()
                    HideQuickButton7()
                    HideQuickButton8()
                    HideQuickButton9()
                    HideQuickButton10()
                    HideQuickbutton11()
                    HideQuickbutton12()
                    HideQuickbutton13()
                    HideQuickbutton14()
                    HideQuickbutton15()
                    HideQuickbutton16()
                    HideQuickbutton17()
                    HideQuickbutton18()
                    HideQuickbutton19()
                    HideQuickButton20()
                    HideQuickbutton21()
                    HideQuickbutton22()
                    HideQuickbutton23()
                    HideQuickbutton24()
                    checkbutton = True
                End If
                ' Rows before k, and rows named none in any case, are skipped. Filling stops as
                ' soon as AddQuickButton returns True.
                If Trim(LCase(drB("ButtonName").ToString)) <> "none" And i >= k Then
                    If AddQuickButton(Trim(drB("ButtonName").ToString), Trim(drB("ButtonPicture").ToString)) Then
                        Exit While
                    End If
                End If
            End While
            drB.Close()
        End If
        conn.Close()
    End Sub

    ''' <summary>
    ''' Pages the quick-item grid forward in a single pass. Once the row named on LblCom24 is found
    ''' at a position that is a multiple of 24, every later row refills the grid. Example: if
    ''' LblCom24 shows row 24, rows 25 onward are added. If LblCom24 never matches at such a
    ''' position, the grid is left untouched.
    ''' </summary>
    Private Sub Button30_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button30.Click
        OpenQuickButtons()
        Dim checkbutton As Boolean
        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu ORDER BY ButtonOrder,ButtonName", conn)
        cmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        conn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader()
        Dim i As Integer
        Dim j As Boolean
        While dr.Read()
            If Trim(LCase(dr("ButtonName").ToString)) <> "none" Then i = i + 1
            ' j is set by the matching row itself, so filling starts with the row after it.
            If j Then ''show next 24 buttons
                ' Clearing waits for a row after the match not named none, so paging past the last
                ' row keeps the current page visible.
                If checkbutton = False And Trim(LCase(dr("ButtonName").ToString)) <> "none" Then
                    HideQuickButton1()
                    HideQuickButton2()
                    HideQuickButton3()
                    HideQuickButton4()
                    HideQuickButton5()
                    HideQuickButton6()
                    HideQuickButton7()
                    HideQuickButton8()
                    HideQuickButton9()
                    HideQuickButton10()
                    HideQuickbutton11()
                    HideQuickbutton12()
                    HideQuickbutton13()
                    HideQuickbutton14()
                    HideQuickbutton15()
                    HideQuickbutton16()
                    HideQuickbutton17()
                    HideQuickbutton18()
                    HideQuickbutton19()
                    HideQuickButton20()
                    HideQuickbutton21()
                    HideQuickbutton22()
                    HideQuickbutton23()
                    HideQuickbutton24()
                    checkbutton = True
                End If
                If Trim(LCase(dr("ButtonName").ToString)) <> "none" Then
                    If AddQuickButton(Trim(dr("ButtonName").ToString), Trim(dr("ButtonPicture").ToString)) Then
                        Exit While
                    End If
                End If
            Else
                ' The Mod 24 test ties the match to the last slot of a page, so the same name at
                ' any other position does not start a new page.
                If Trim(LblCom24.Text) = Trim(dr("ButtonName").ToString) And i Mod 24 = 0 Then
                    j = True
                End If
            End If
        End While
        dr.Close()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Reprints the receipt for the table named in Text3. Its order lines are loaded from the table
    ''' grid and replayed into Form1 one by one. The server number in Text4 is then looked up, and
    ''' PrntTblRcpt is called. Timer1 stays off and TableReceipt stays True while this runs.
    ''' </summary>
    Private Sub Button3_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button3.Click
        Timer1.Enabled = False
        ' The one-pixel drop and the 0.04 pause make the press visible; the handlers below repeat
        ' this.
        Button3.Top = Button3.Top + 1
        Pause(0.04)
        Button3.Top = Button3.Top - 1
        ' This runs before any line is replayed, so the replay starts from whatever state this
        ' handler leaves in Form1.
        Form1.Button7_Click(Form1.Button7, New System.EventArgs())
        TableReceipt = True
        Dim i As Int16 = 0
        ' The lists are cleared so lines from an earlier table do not carry over; only List2 and
        ' List4 are filled here.
        List1.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()
        dd = Today
        tt = TimeOfDay
        OpenTableGrid()
        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader()
        List2.BeginUpdate()
        List4.BeginUpdate()
        ' Every row is read and filtered here. tablename must equal the trimmed Text3 exactly,
        ' case included, and the stored value is not trimmed.
        While dr.Read()
            If dr("tablename").ToString = Trim(Text3.Text) Then
                ' List2 (qty) and List4 (ItemID) grow in step, so one index names the same line in
                ' both.
                List2.Items.Add(dr("qty").ToString)
                List4.Items.Add(dr("ItemID").ToString)
            End If
        End While
        List2.EndUpdate()
        List4.EndUpdate()
        dr.Close()
        conn.Close()
        ' With no matching lines, nothing is replayed or printed, and only the flags at the end
        ' are reset.
        If List2.Items.Count > 0 Then
            For i = 0 To (List2.Items.Count - 1)
                ' Lines whose item starts with service charge, in any case, go to
                ' ForcedServiceCharge instead of being replayed. The argument starts at character
                ' 16, after the prefix and one separator, and its length of Len - 16 drops the
                ' last character. Example: service charge 10% passes 10.
                If Strings.Left(Trim(LCase(GetItemString(List4, i))), 14) = "service charge" Then
                    Form1.ForcedServiceCharge(Mid(Trim(LCase(GetItemString(List4, i))), 16, Len(Trim(GetItemString(List4, i))) - 16))
                Else
                    ' Other lines are replayed by loading Form1's Text7 with the qty and Text1
                    ' with the ItemID, then calling Form1.pttr.
                    Form1.Text7.Text = GetItemString(List2, i)
                    Form1.Text1.Text = GetItemString(List4, i)
                    Form1.pttr()
                End If
            Next
            ' The employee lookup runs only when the server number changes, so a repeat print by
            ' the same server reuses EmpFN and EmpLN.
            If salesperson <> Trim(Text4.Text) Then
                salesperson = Trim(Text4.Text)
                OpenEmployee()
                conn = New SQLiteConnection(SQLConnectionString)
                ' The table name is read after OpenEmployee runs, and EmpNumber is bound as a
                ' parameter.
                cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE EmpNumber = @EmpNumber", conn)
                cmd.Parameters.AddWithValue("@EmpNumber", salesperson)
                conn.Open()
                dr = cmd.ExecuteReader()
                ' Only the first matching row is used. If none matches, EmpFN and EmpLN keep their
                ' earlier values.
                While dr.Read()
                    EmpFN = dr("empfn")
                    EmpLN = dr("empln")
                    Exit While
                End While
                dr.Close()
                conn.Close()
            End If
            ' table1, EmpFN, EmpLN and the replayed lines are all in place before the other forms
            ' close and the print call runs.
            table1 = Trim(Text3.Text)
            CloseAllFormsBut1()
            PrntTblRcpt()
        End If
        ' Reached on every normal exit, including when no lines matched.
        TableReceipt = False
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Pages the eight modifier buttons forward. Rows for the current MainSubMenu are scanned until
    ''' one matches Button13, the last slot. Every later row then refills the slots until
    ''' AddModifierButton returns True. The query has no ORDER BY, so paging relies on SQLite
    ''' returning rows in the same order each time.
    ''' </summary>
    Private Sub Button33_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button33.Click
        Button33.Top = Button33.Top + 1
        Pause(0.04)
        Button33.Top = Button33.Top - 1
        OpenModifiers()
        Dim checkbutton As Boolean
        Dim conn As New SQLiteConnection(SQLConnectionString)
        ' Menu and MainSubMenu are compared trimmed and upper-cased, so differences in spacing or
        ' case still match.
        Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE UPPER(TRIM(Menu))=@SubMenu", conn)
        cmd.Parameters.AddWithValue("@SubMenu", UCase(Trim(MainSubMenu)))
        conn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader()
        Dim j As Boolean
        While dr.Read()
            ' Unlike the quick-item pager there is no position check. With duplicate names, the
            ' first occurrence decides where the next page starts.
            If j Then
                ' The eight modifier slots are hidden only once a row follows the match, so paging
                ' past the end keeps the current page.
                If checkbutton = False Then
                    Button6.Visible = False
                    Button7.Visible = False
                    Button8.Visible = False
                    Button27.Visible = False
                    Button26.Visible = False
                    Button14.Visible = False
                    Button25.Visible = False
                    Button13.Visible = False
                    checkbutton = True
                End If
                If Trim(LCase(dr("modifier").ToString)) <> "none" Then
                    If AddModifierButton(Trim(dr("modifier").ToString)) Then
                        Exit While
                    End If
                End If
            Else
                If Trim(Button13.Text) = Trim(dr("modifier").ToString) Then
                    j = True
                End If
            End If
        End While
        dr.Close()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Pages the modifiers back. The first pass finds the row position of Button6's modifier. If it
    ''' lies beyond row 8, the query is rerun and the slots are shown from eight rows earlier.
    ''' Example: if Button6 shows row 17, then k = 9 and the page is redrawn from row 9; on the
    ''' first page nothing changes.
    ''' </summary>
    Private Sub Button32_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button32.Click
        Button32.Top = Button32.Top + 1
        Pause(0.04)
        Button32.Top = Button32.Top - 1
        OpenModifiers()
        Dim checkbutton As Boolean
        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE UPPER(TRIM(Menu))=@SubMenu", conn)
        cmd.Parameters.AddWithValue("@SubMenu", UCase(Trim(MainSubMenu)))
        conn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader()
        Dim i As Integer
        Dim j As Boolean
        Dim k As Integer
        While dr.Read()
            i = i + 1
            If Trim(Button6.Text) = Trim(dr("modifier").ToString) And i > 8 Then
                j = True
                k = i - 8
                i = 0
                Exit While
            End If
        End While
        dr.Close()
        If j Then ''show next 8 buttons
            ' A fresh reader starts over at row 1, and i was reset to 0, so positions count from
            ' there.
            Dim drB As SQLiteDataReader = cmd.ExecuteReader()
            While drB.Read()
                i = i + 1
                If checkbutton = False Then
                    Button6.Visible = False
                    Button7.Visible = False
                    Button8.Visible = False
                    Button27.Visible = False
                    Button26.Visible = False
                    Button14.Visible = False
                    Button25.Visible = False
                    Button13.Visible = False
                    checkbutton = True
                End If
                ' Rows before k and modifiers named none are skipped, but none rows still count
                ' toward i.
                If Trim(LCase(drB("modifier").ToString)) <> "none" And i >= k Then
                    If AddModifierButton(Trim(drB("modifier").ToString)) Then
                        Exit While
                    End If
                End If
            End While
            drB.Close()
        End If
        conn.Close()
    End Sub

    ''' <summary>
    ''' Each modifier and quick-item handler submits its caption as if it were typed. The text goes
    ''' into Text1, and Text1_KeyPress receives an Enter key. AutoComplete is forced off for that
    ''' call and turned back on only when AutoCompleteSetting is set, so otherwise it ends False.
    ''' </summary>
    Private Sub Button6_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button6.Click
        Button6.Top = Button6.Top + 1
        Pause(0.04)
        Button6.Top = Button6.Top - 1
        AutoComplete = False
        Text1.Text = Button6.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same submit path as Button6_Click, using Button7's caption.
    ''' </summary>
    Private Sub Button7_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button7.Click
        Button7.Top = Button7.Top + 1
        Pause(0.04)
        Button7.Top = Button7.Top - 1
        AutoComplete = False
        Text1.Text = Button7.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    Private Sub Button8_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button8.Click
        Button8.Top = Button8.Top + 1
        Pause(0.04)
        Button8.Top = Button8.Top - 1
        AutoComplete = False
        Text1.Text = Button8.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' The pressed look comes from swapping visibility with ClkImgCom8 for 0.04 seconds. The label
    ''' text LblCom8 is then submitted the same way as a modifier caption.
    ''' </summary>
    Private Sub ImgCom8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom8.Click
        ImgCom8.Visible = False
        ClkImgCom8.Visible = True
        Pause(0.04)
        ImgCom8.Visible = True
        ClkImgCom8.Visible = False
        AutoComplete = False
        Text1.Text = LblCom8.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    Private Sub Button27_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button27.Click
        Button27.Top = Button27.Top + 1
        Pause(0.04)
        Button27.Top = Button27.Top - 1
        AutoComplete = False
        Text1.Text = Button27.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    Private Sub Button26_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button26.Click
        Button26.Top = Button26.Top + 1
        Pause(0.04)
        Button26.Top = Button26.Top - 1
        AutoComplete = False
        Text1.Text = Button26.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    Private Sub Button14_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button14.Click
        Button14.Top = Button14.Top + 1
        Pause(0.04)
        Button14.Top = Button14.Top - 1
        AutoComplete = False
        Text1.Text = Button14.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    Private Sub Button25_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button25.Click
        Button25.Top = Button25.Top + 1
        Pause(0.04)
        Button25.Top = Button25.Top - 1
        AutoComplete = False
        Text1.Text = Button25.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    Private Sub Button13_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button13.Click
        Button13.Top = Button13.Top + 1
        Pause(0.04)
        Button13.Top = Button13.Top - 1
        AutoComplete = False
        Text1.Text = Button13.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same press-and-submit path as ImgCom8_Click, for the slot paired with LblCom16.
    ''' </summary>
    Private Sub ImgCom16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom16.Click
        ImgCom16.Visible = False
        ClkImgCom16.Visible = True
        Pause(0.04)
        ImgCom16.Visible = True
        ClkImgCom16.Visible = False
        AutoComplete = False
        Text1.Text = LblCom16.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    Private Sub ImgCom15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom15.Click
        ImgCom15.Visible = False
        ClkImgCom15.Visible = True
        Pause(0.04)
        ImgCom15.Visible = True
        ClkImgCom15.Visible = False
        AutoComplete = False
        Text1.Text = LblCom15.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    Private Sub ImgCom9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom9.Click
        ImgCom9.Visible = False
        ClkImgCom9.Visible = True
        Pause(0.04)
        ImgCom9.Visible = True
        ClkImgCom9.Visible = False
        AutoComplete = False
        Text1.Text = LblCom9.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Sets BrandNew when the table holds exactly one row and the row read has button1 still at the
    ''' Sub Menu 1 default. Each row read overwrites BrandNew, so the last row decides. If the
    ''' reader returns no rows, BrandNew keeps its earlier value.
    ''' </summary>
    Private Sub CheckIfNew()
        OpenSubMenuButtons()
        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString, conn)
        conn.Open()
        ' The count is taken on its own connection, which is closed before the row query opens
        ' another.
        Dim x As Integer: x = cmd.ExecuteScalar()
        conn.Close()
        conn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader()
        While dr.Read()
            If x = 1 And dr("button1").ToString = "Sub Menu 1" Then
                BrandNew = True
            Else
                BrandNew = False
            End If
        End While
        dr.Close()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the sub-menu buttons. All eight are hidden, then rows in ButtonOrder, ButtonName
    ''' order are offered to AddQuickSubMenuButton until it returns True. If any row was offered,
    ''' Button16 and Button15 return and Button17 is pressed. Otherwise the 24 quick slots and the
    ''' item page buttons are hidden as well.
    ''' </summary>
    Private Sub RefreshSubMenuButtons()
        HideSubMenuButton17()
        HideSubMenuButton18()
        HideSubMenuButton19()
        HideSubMenuButton20()
        HideSubMenuButton21()
        HideSubMenuButton22()
        HideSubMenuButton23()
        HideSubMenuButton24()
        Button16.Visible = False
        Button15.Visible = False
        OpenQuickSubMenuButtons()
        Dim checkbutton As Boolean
        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder,ButtonName", conn)
        conn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader()
        While dr.Read()
            ' checkbutton turns True on the first row not named none, whether or not
            ' AddQuickSubMenuButton accepts it. An empty table, or one with only none rows, leaves
            ' it False.
            If Trim(LCase(dr("ButtonName").ToString)) <> "none" Then
                If AddQuickSubMenuButton(Trim(dr("ButtonName").ToString)) Then
                    checkbutton = True
                    Exit While
                Else
                    checkbutton = True
                End If
            End If
        End While
        dr.Close()
        conn.Close()
        If checkbutton = True Then
            Button16.Visible = True
            Button15.Visible = True
            ' The handler is called directly, so Button17's sub-menu loads as though it had been
            ' pressed.
            button17_Click(Button17, New System.EventArgs())
        Else
            HideQuickButton1()
            HideQuickButton2()
            HideQuickButton3()
            HideQuickButton4()
            HideQuickButton5()
            HideQuickButton6()
            HideQuickButton7()
            HideQuickButton8()
            HideQuickButton9()
            HideQuickButton10()
            HideQuickbutton11()
            HideQuickbutton12()
            HideQuickbutton13()
            HideQuickbutton14()
            HideQuickbutton15()
            HideQuickbutton16()
            HideQuickbutton17()
            HideQuickbutton18()
            HideQuickbutton19()
            HideQuickButton20()
            HideQuickbutton21()
            HideQuickbutton22()
            HideQuickbutton23()
            HideQuickbutton24()
            Button31.Visible = False
            Button30.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows each of Button17 to Button24 whose caption differs from its Sub Menu N default, with
    ''' Button17 going through ClickSubMenuButton17 instead. Button16 and Button15 appear only if at
    ''' least one caption changed, so a menu left at all defaults shows no sub-menu buttons.
    ''' </summary>
    Private Sub ShowFullSubMenuButtons()
        Dim show As Boolean
        If Button17.Text <> "Sub Menu 1" Then
            ClickSubMenuButton17()
            show = True
        End If
        If Button18.Text <> "Sub Menu 2" Then
            ShowSubMenuButton18()
            show = True
        End If
        If Button19.Text <> "Sub Menu 3" Then
            ShowSubMenuButton19()
            show = True
        End If
        If Button20.Text <> "Sub Menu 4" Then
            ShowSubMenuButton20()
            show = True
        End If
        If Button21.Text <> "Sub Menu 5" Then
            ShowSubMenuButton21()
            show = True
        End If
        If Button22.Text <> "Sub Menu 6" Then
            ShowSubMenuButton22()
            show = True
        End If
        If Button23.Text <> "Sub Menu 7" Then
            ShowSubMenuButton23()
            show = True
        End If
        If Button24.Text <> "Sub Menu 8" Then
            ShowSubMenuButton24()
            show = True
        End If
        If show Then
            Button16.Visible = True
            Button15.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns to the first sub-menu page. All eight buttons are hidden, and the row whose button1
    ''' equals SubMenu supplies the eight captions. If no row matches, the captions keep their
    ''' current text.
    ''' </summary>
    Private Sub BackRefreshSubMenuButtons()
        HideSubMenuButton24()
        HideSubMenuButton18()
        HideSubMenuButton17()
        HideSubMenuButton20()
        HideSubMenuButton19()
        HideSubMenuButton21()
        HideSubMenuButton22()
        HideSubMenuButton23()
        Button16.Visible = False
        Button15.Visible = False
        OpenSubMenuButtons()
        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader()
        While dr.Read()
            If SubMenu = dr("button1").ToString Then
                Button17.Text = dr("button1").ToString
                Button18.Text = dr("button2").ToString
                Button19.Text = dr("button3").ToString
                Button20.Text = dr("button4").ToString
                Button21.Text = dr("button5").ToString
                Button22.Text = dr("button6").ToString
                Button23.Text = dr("button7").ToString
                Button24.Text = dr("button8").ToString
                Exit While
            End If
        End While
        dr.Close()
        conn.Close()
        ' MenuNum and SubMenu are reset before ShowFullSubMenuButtons, so the first page and its
        ' first button become current.
        MenuNum = 1
        SubMenu = Button17.Text
        ShowFullSubMenuButtons()
        ' After the full show, buttons whose ForeColor is WhiteSmoke go through their show helper
        ' again. Button17 gets ClickSubMenuButton17 whenever it is visible. ForeColor is the only
        ' per-button state read here.
        If Button24.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton24()
        If Button17.Visible Then ClickSubMenuButton17()
        If Button18.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton18()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
    End Sub

    ''' <summary>
    ''' Selects Button24's sub-menu. MainSubMenu is set before the two refresh calls, and the pagers
    ''' above filter by it, so later paging stays on this sub-menu. The clicked button goes through
    ''' ClickSubMenuButton24 only when its ForeColor is White. Every other button whose ForeColor is
    ''' WhiteSmoke goes to its ShowSubMenuButton helper.
    ''' </summary>
    Private Sub button24_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button24.Click
        Button24.Top = Button24.Top + 1
        Pause(0.04)
        Button24.Top = Button24.Top - 1
        MainSubMenu = Button24.Text
        If Button24.ForeColor = Color.White Then ClickSubMenuButton24()
        If Button17.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton17()
        If Button18.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton18()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
        RefreshQuickButtons()
        RefreshModifiers()
    End Sub

    ''' <summary>
    ''' Same selection path as button24_Click, for Button18. Button24 takes Button18's place in the
    ''' WhiteSmoke checks.
    ''' </summary>
    Private Sub button18_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1
        MainSubMenu = Button18.Text
        If Button18.ForeColor = Color.White Then ClickSubMenuButton18()
        If Button24.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton24()
        If Button17.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton17()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
        RefreshQuickButtons()
        RefreshModifiers()
    End Sub

End Class
