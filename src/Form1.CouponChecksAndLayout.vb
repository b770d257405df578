Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class Form1
    Inherits System.Windows.Forms.Form

    ' Sale-line position (RungItem index) of each RungClass entry, filled alongside RungClass.
    Private RungClassLine() As Short

    ''' <summary>
    ''' Loads the five restriction kinds for one coupon, one query each. The order is class, date,
    ''' day, item, then time. cpnname is compared upper-cased and trimmed against upper(cpncode), so
    ''' the match ignores case. Only the input is trimmed, so stored codes with surrounding spaces
    ''' will not match. Flags and arrays are only ever set to True or appended here. This must run
    ''' before CheckCouponRestrictions, which reads them.
    ''' </summary>
    Private Sub GetCouponRestrictions(ByRef cpnname As String)
        Dim readr As SQLiteDataReader
        Dim con As SQLiteConnection
        Dim count As Short = 0

        ' The SELECT below is built from TableString after this call. The call must therefore come
        ' first for the query to target the right table.
        Call OpenCouponClass()
        con = New SQLiteConnection(SQLConnectionString)

        Dim cmd As SQLiteCommand
        ' Only the coupon code is passed as a parameter. The table name is concatenated into the
        ' query text because SQLite parameters cannot name tables.
        cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(cpncode) = @cpncode", con)

        cmd.Parameters.AddWithValue("@cpncode", Trim(UCase(cpnname)))
        con.Open()
        readr = cmd.ExecuteReader
        Do While (readr.Read())
            ' ReDim Preserve grows the array by one and keeps earlier entries. Three class rows
            ' give ValidClass(0) to ValidClass(2).
            ReDim Preserve ValidClass(count)
            ClassRestrictions = True
            ValidClass(count) = readr("Class")
            count = count + 1
        Loop

        readr.Close()
        con.Close()
        ' The counter is reset so the next array also starts filling at index 0.
        count = 0

        ' Same pattern as the class query, now for date ranges. Each kind gets a fresh connection,
        ' opened and closed around its reader.
        Call OpenCouponDate()

        con = New SQLiteConnection(SQLConnectionString)

        cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(cpncode) = @cpncode", con)

        cmd.Parameters.AddWithValue("@cpncode", Trim(UCase(cpnname)))
        con.Open()
        Dim readr2 = cmd.ExecuteReader
        Do While (readr2.Read())
            ReDim Preserve ValidDate(count)
            DateRestrictions = True
            ValidDate(count) = readr2("CpnDate")
            count = count + 1
        Loop
        readr2.Close()
        con.Close()
        count = 0


        ' Weekday rows. Only the first three letters of each value are compared later.
        Call OpenCouponDay()

        con = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(cpncode) = @cpncode", con)

        cmd.Parameters.AddWithValue("@cpncode", Trim(UCase(cpnname)))
        con.Open()
        Dim readr3 = cmd.ExecuteReader
        Do While (readr3.Read())
            ReDim Preserve ValidDay(count)
            DayRestrictions = True
            ValidDay(count) = readr3("CpnDay")
            count = count + 1
        Loop
        readr3.Close()
        con.Close()
        count = 0

        Call OpenCouponItem()

        con = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(cpncode) = @cpncode", con)

        cmd.Parameters.AddWithValue("@cpncode", Trim(UCase(cpnname)))
        con.Open()
        Dim readr4 = cmd.ExecuteReader
        Do While (readr4.Read())
            ReDim Preserve ValidItem(count)
            ItemRestrictions = True
            ValidItem(count) = readr4("Item")
            count = count + 1
        Loop
        readr4.Close()
        con.Close()
        count = 0

        ' Time windows. These go last and are read from the cpntime column.
        Call OpenCouponTime()

        con = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(cpncode) = @cpncode", con)

        cmd.Parameters.AddWithValue("@cpncode", Trim(UCase(cpnname)))
        con.Open()
        Dim readr5 = cmd.ExecuteReader
        Do While (readr5.Read())
            ReDim Preserve ValidTime(count)
            TimeRestrictions = True
            ValidTime(count) = readr5("cpntime")
            count = count + 1
        Loop
        readr5.Close()
        con.Close()

    End Sub

    ''' <summary>
    ''' Compares the loaded restrictions with the current sale and the clock, setting a Cleared flag
    ''' for each kind that is satisfied. Kinds without restrictions leave their Cleared flag
    ''' untouched. GetCouponRestrictions must run first. count2 starts at 0 and is shared by the
    ''' class and item loops, so the item loop appends to AffectedItem after any class entries.
    ''' </summary>
    Private Sub CheckCouponRestrictions()

        Dim bb As Short
        Dim dd As Short
        Dim count2 As Short

        ' This fills RungItem and RungClass. The loops below call UBound on them; the caller sets
        ' RungClass to one empty entry first, and an empty sale leaves RungItem as one.
        Call CheckRungClasses()
        If ClassRestrictions = True Then
            For bb = 0 To UBound(ValidClass)
                For dd = 0 To UBound(RungClass)
                    ' Names are compared case-insensitively with surrounding spaces removed.
                    ' Example: a ValidClass of " drink" matches a RungClass of "DRINK".
                    If UCase(Trim(ValidClass(bb))) = UCase(Trim(RungClass(dd))) Then

                        ClassRestrictionCleared = True
                        ' When item restrictions exist, affected lines come only from the item
                        ' loop. Class matches then just clear the class restriction.
                        If ItemRestrictions = False Then

                            ReDim Preserve AffectedItem(count2)
                            ' dd is a RungClass position, mapped back to its sale line. With
                            ' items A (class DRINK), B (no inventory row) and C (class FOOD),
                            ' RungClass holds DRINK, FOOD. A FOOD match stores "2", C's position.
                            AffectedItem(count2) = CStr(RungClassLine(dd))
                            count2 = count2 + 1
                        End If
                    End If
                Next dd
            Next bb
        End If
        If DateRestrictions Then
            For bb = 0 To UBound(ValidDate)
                Dim RestrictionDate As String = Trim(ValidDate(bb))
                Dim datesplit As String() = RestrictionDate.Split("-")
                Dim NowDate As Date = Today

                ' Both bounds are inclusive and compared against Today, whose time is midnight.
                ' Each part goes through CDate, so it must parse under the current culture, or
                ' CDate raises an exception.
                If CDate(datesplit(0)) <= NowDate And NowDate <= CDate(datesplit(1)) Then
                    DateRestrictionCleared = True
                End If
            Next bb
        End If
        If DayRestrictions = True Then

            For bb = 0 To UBound(ValidDay)
                ' Takes the first three letters of the stored day and compares them with the
                ' current culture's abbreviated weekday from Format "ddd". Example: on a Monday
                ' under an English culture, "Monday" gives "MON", which equals "MON".
                If Microsoft.VisualBasic.Left(UCase(Trim(ValidDay(bb))), 3) = UCase(Trim(VB6.Format(Now, "ddd"))) Then
                    DayRestrictionCleared = True
                End If
            Next bb
        End If
        If ItemRestrictions = True Then

            For bb = 0 To UBound(ValidItem)
                For dd = 0 To UBound(RungItem)
                    ' Here dd indexes RungItem directly, so the stored positions are sale-line
                    ' positions. Every matching pair is stored, so an item listed twice in
                    ' ValidItem is added twice.
                    If UCase(Trim(ValidItem(bb))) = UCase(Trim(RungItem(dd))) Then
                        ItemRestrictionCleared = True
                        ReDim Preserve AffectedItem(count2)
                        AffectedItem(count2) = CStr(dd)
                        count2 = count2 + 1
                    End If
                Next dd
            Next bb
        End If
        If TimeRestrictions = True Then

            For bb = 0 To UBound(ValidTime)
                Dim RestrictionTime As String = Trim(ValidTime(bb))
                Dim timesplit As String() = RestrictionTime.Split("-")
                ' A time-only string passed through CDate and TimeOfDay share the same default
                ' date part, so only the times are compared. Example: at 12:30 against
                ' "9:00-17:00", 9:00 <= 12:30 <= 17:00 clears it. A window crossing midnight, such
                ' as "22:00-02:00", can never match.
                If CDate(timesplit(0)) <= TimeOfDay And TimeOfDay <= CDate(timesplit(1)) Then
                    TimeRestrictionCleared = True
                End If
            Next bb
        End If

    End Sub

    ''' <summary>
    ''' Reads every item id of the current sale into RungItem, then looks each one up in inventory
    ''' and collects its classes into RungClass. The inventory query runs once per sale line, each
    ''' time on a new connection.
    ''' </summary>
    Private Sub CheckRungClasses()
        Dim count As Short
        Dim readr As SQLiteDataReader
        Dim con As SQLiteConnection
        Dim count2 As Short

        ' An empty sale leaves RungItem as this one empty entry, not the last sale's items.
        ReDim RungItem(0)
        ' The callers reset RungClass to one empty entry; its sale line starts as 0 with it.
        ReDim RungClassLine(0)
        ' SqlCommandString is read just after this call, so the call has to come first.
        Call OpenSalesGrid()
        con = New SQLiteConnection(SQLConnectionString)
        Dim cmd As SQLiteCommand
        cmd = New SQLiteCommand(SqlCommandString, con)

        con.Open()
        readr = cmd.ExecuteReader
        Do While (readr.Read())
            ReDim Preserve RungItem(count)
            RungItem(count) = readr("itemid")
            count = count + 1
        Loop
        readr.Close()
        con.Close()

        ' With no sale rows, RungClass is left as it was and no inventory query runs.
        If count <= 0 Then
            'dont run this part
        Else
            count = 0
            ' count now indexes RungClass and only ever grows. An item with two inventory rows
            ' adds two classes, and one with none adds nothing.
            For count2 = 0 To UBound(RungItem) Step 1


                ' This is called again on every pass before TableString is read for the inventory
                ' query.
                Call OpenInventory()
                con = New SQLiteConnection(SQLConnectionString)
                Dim cmd2 As SQLiteCommand
                cmd2 = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(itemid) = @itemid", con)

                ' The item id is trimmed and upper-cased to match upper(itemid). Stored ids with
                ' extra spaces will not match.
                cmd2.Parameters.AddWithValue("@itemid", UCase(Trim(RungItem(count2))))
                con.Open()
                Dim readr2 = cmd2.ExecuteReader

                Do While (readr2.Read())
                    ReDim Preserve RungClass(count)
                    ReDim Preserve RungClassLine(count)
                    RungClass(count) = readr2("Class")
                    RungClassLine(count) = count2
                    count = count + 1
                Loop
                readr2.Close()
                con.Close()
            Next count2
        End If

    End Sub

    ''' <summary>
    ''' Calls Control.Scale with fSize on each listed control, which multiplies both its location
    ''' and its size by the factor. Example: with fSize 1.5 by 1.5, a 100 by 40 button at (10, 20)
    ''' becomes 150 by 60 at (15, 30). Scale also scales a control's children, so a control inside
    ''' another listed control is scaled twice.
    ''' </summary>
    Private Sub MaximizeScreenContent()
        Button8.Scale(fSize)
        Button5.Scale(fSize)
        Button7.Scale(fSize)
        Button10.Scale(fSize)
        ClkImgCom5.Scale(fSize)
        ClkImgCom6.Scale(fSize)
        ClkImgCom7.Scale(fSize)
        ClkImgCom8.Scale(fSize)
        ClkImgCom10.Scale(fSize)
        ClkImgCom11.Scale(fSize)
        ClkImgCom12.Scale(fSize)
        Button4.Scale(fSize)
        ClkImgCom14.Scale(fSize)
        ClkImgCom15.Scale(fSize)
        ClkImgCom16.Scale(fSize)
        ClkImgCom17.Scale(fSize)
        Button26.Scale(fSize)
        Button27.Scale(fSize)
        Button28.Scale(fSize)
        Button29.Scale(fSize)
        Button30.Scale(fSize)
        Button31.Scale(fSize)
        Button32.Scale(fSize)
        Button33.Scale(fSize)
        Button34.Scale(fSize)
        Button35.Scale(fSize)
        Button3.Scale(fSize)
        Button6.Scale(fSize)
        Button9.Scale(fSize)
        Button2.Scale(fSize)
        Button25.Scale(fSize)
        Button1.Scale(fSize)
        Button14.Scale(fSize)
        Button13.Scale(fSize)
        Button16.Scale(fSize)
        Button15.Scale(fSize)
        Button24.Scale(fSize)
        Button18.Scale(fSize)
        Button17.Scale(fSize)
        Button20.Scale(fSize)
        Button19.Scale(fSize)
        Button21.Scale(fSize)
        Button22.Scale(fSize)
        Button23.Scale(fSize)
        Image8.Scale(fSize)
        ImgChk3.Scale(fSize)
        ImgCom5.Scale(fSize)
        ImgCom6.Scale(fSize)
        ImgCom7.Scale(fSize)
        ImgCom8.Scale(fSize)
        Button11.Scale(fSize)
        ImgCom10.Scale(fSize)
        ImgCom11.Scale(fSize)
        ImgCom12.Scale(fSize)
        ImgCom14.Scale(fSize)
        ImgCom15.Scale(fSize)
        ImgCom16.Scale(fSize)
        ImgCom17.Scale(fSize)
        ImgOpt1.Scale(fSize)
        ImgOpt2.Scale(fSize)
        ImgOpt3.Scale(fSize)
        ImgOpt4.Scale(fSize)
        ImgUnChk3.Scale(fSize)
        ImgUnOpt1.Scale(fSize)
        ImgUnOpt2.Scale(fSize)
        ImgUnOpt3.Scale(fSize)
        ImgUnOpt4.Scale(fSize)
        label1.Scale(fSize)
        Label2.Scale(fSize)
        Label3.Scale(fSize)
        Label4.Scale(fSize)
        Label5.Scale(fSize)
        Label6.Scale(fSize)
        Label8.Scale(fSize)
        Label9.Scale(fSize)
        Label10.Scale(fSize)
        Label11.Scale(fSize)
        Label12.Scale(fSize)
        Label13.Scale(fSize)
        Label14.Scale(fSize)
        Label15.Scale(fSize)
        Label16.Scale(fSize)
        Label17.Scale(fSize)
        Label18.Scale(fSize)
        Label19.Scale(fSize)
        Label20.Scale(fSize)
        Button12.Scale(fSize)
        Label23.Scale(fSize)
        LblCom5.Scale(fSize)
        LblCom6.Scale(fSize)
        LblCom7.Scale(fSize)
        LblCom8.Scale(fSize)
        LblCom10.Scale(fSize)
        LblCom11.Scale(fSize)
        LblCom12.Scale(fSize)
        LblCom14.Scale(fSize)
        LblCom15.Scale(fSize)
        LblCom16.Scale(fSize)
        LblCom17.Scale(fSize)
        PicCom5.Scale(fSize)
        PicCom6.Scale(fSize)
        PicCom7.Scale(fSize)
        PicCom8.Scale(fSize)
        PicCom10.Scale(fSize)
        PicCom11.Scale(fSize)
        PicCom12.Scale(fSize)
        PicCom14.Scale(fSize)
        PicCom15.Scale(fSize)
        PicCom16.Scale(fSize)
        PicCom17.Scale(fSize)
        Text1.Scale(fSize)
        Text2.Scale(fSize)
        Text3.Scale(fSize)
        Text4.Scale(fSize)
        Text5.Scale(fSize)
        Text6.Scale(fSize)
        Text7.Scale(fSize)
        Text8.Scale(fSize)
        ' The form's own size is stored after all controls are scaled. The form itself is never
        ' passed to Scale here.
        origWidth = Me.Width
        origHeight = Me.Height
    End Sub

    ' Handles Text7.KeyPress
    Private Sub Text7_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text7.KeyPress
        ' The round trip through Asc and Chr leaves the key unchanged, so every key still reaches
        ' Text7.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        eventArgs.KeyChar = Chr(KeyAscii)
        ' Enter is forwarded only when Text1 has text and Text7 holds a number. Other keys, or
        ' Enter with either condition failing, do nothing here.
        If Trim(Text1.Text) <> "" And IsNumeric(Text7.Text) Then
            If KeyAscii = 13 And Trim(Text1.Text) <> "" Then
                ' Enter in Text7 is passed on as a synthetic Enter press to Text1's handler. Text1
                ' then runs its usual entry logic before focus moves back to it.
                Call Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))
                Text1.Focus()
            End If
        End If

    End Sub

    ' Handles Button1.Click
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Fname As Form61
        Dim EndTime As Single
        ' A one-pixel drop, a Pause of 0.04 and a rise give a pressed look. The same three steps
        ' open each button handler below.
        Button1.Top = Button1.Top + 1
        EndTime = 0.04
        Pause((EndTime))
        Button1.Top = Button1.Top - 1
        Call CloseAllFormsBut1()
        ' The pole display is skipped only when PolePORT, trimmed and in any case, equals "none".
        ' Any other value, including empty, sends the clear and center commands.
        If LCase(Trim(PolePORT)) <> "none" Then
            Pole_Clear_1()
            Pole_Clear_2()
            Pole_Center_1()
            Pole_Center_2()
        End If
        ' This uses the default instance of Form61. ShowDialog blocks until it closes.
        Fname = Form61
        Fname.ShowDialog()

        ' This runs only after the dialog closes, so the menu shows whatever EmpFN and EmpLN hold
        ' at that point. The padding spaces are part of the text.
        Me.UserToolStripMenuItem.Text = Trim(EmpFN) + " " + Trim(EmpLN) + "                   "

    End Sub

    ' Handles Button2.Click
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Top = Button2.Top + 1
        Dim EndTime As Single = 0.04
        Call Pause((EndTime))
        Button2.Top = Button2.Top - 1

        ' Starts the executable from the program's own folder. Process.Start raises an exception
        ' if the file is missing.
        Call Process.Start(Application.StartupPath & "\KeyboardExecuter.exe")
    End Sub

    ' Handles Button4.Click
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Button4.Top = Button4.Top + 1
        Dim EndTime As Single = 0.04
        Call Pause((EndTime))
        Button4.Top = Button4.Top - 1
        ' Button7's handler runs to completion before Form51 is shown.
        Call Button7_Click(Button7, New System.EventArgs())
        Dim Fname As Form51
        ' This is the default instance. Show is non-modal, so this handler returns immediately.
        ' Activate brings the form to the front even when it was already open.
        Fname = Form51
        Fname.Show()
        Fname.Activate()
    End Sub

    ' Handles Button3.Click
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button3.Top = Button3.Top + 1
        Dim EndTime As Single = 0.04
        Call Pause((EndTime))
        Button3.Top = Button3.Top - 1
        Dim Fname As Form55
        ' This is the default instance, shown non-modally and brought to the front. This form
        ' stays usable behind it.
        Fname = Form55
        Fname.Show()
        Fname.Activate()
    End Sub

End Class
