Imports System.Data.SQLite

Partial Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes all eight controls of quick-button slot 15 visible except ClkImgCom15, which stays
    ''' hidden. Once LblCom15 is visible, AddQuickButton treats the slot as taken.
    ''' </summary>
    Private Sub ShowQuickButton15()
        ImgCom15.Visible = True
        ClkImgCom15.Visible = False
        LblCom15.Visible = True
        PicCom15.Visible = True
        PictureBox128.Visible = True
        PictureBox129.Visible = True
        PictureBox130.Visible = True
        PictureBox131.Visible = True
    End Sub
    ''' <summary>
    ''' Same as slot 15 for slot 16, whose four extra picture boxes are PictureBox124 to
    ''' PictureBox127. LblCom16 becoming visible marks the slot as used.
    ''' </summary>
    Private Sub ShowQuickButton16()
        ImgCom16.Visible = True
        ClkImgCom16.Visible = False
        LblCom16.Visible = True
        PicCom16.Visible = True
        PictureBox124.Visible = True
        PictureBox125.Visible = True
        PictureBox126.Visible = True
        PictureBox127.Visible = True
    End Sub
    ''' <summary>
    ''' Same as slot 15 for slot 17, the last slot, using PictureBox120 to PictureBox123. Filling
    ''' this slot is what makes AddQuickButton return True.
    ''' </summary>
    Private Sub ShowQuickButton17()
        ImgCom17.Visible = True
        ClkImgCom17.Visible = False
        LblCom17.Visible = True
        PicCom17.Visible = True
        PictureBox120.Visible = True
        PictureBox121.Visible = True
        PictureBox122.Visible = True
        PictureBox123.Visible = True
    End Sub

    ''' <summary>
    ''' Hides every control of slot 1, including LblCom1. LblCom1.Visible = False is the free-slot
    ''' flag that AddQuickButton tests, so each page refill must run these hide routines first.
    ''' Without them, new rows would skip past slots still marked visible. The label text and
    ''' picture are not cleared here; they are overwritten when the slot is filled again.
    ''' </summary>
    Private Sub HideQuickButton1()
        ImgCom1.Visible = False
        ClkImgCom1.Visible = False
        LblCom1.Visible = False
        PicCom1.Visible = False
        PictureBox3.Visible = False
        PictureBox4.Visible = False
        PictureBox5.Visible = False
        PictureBox6.Visible = False
    End Sub
    ''' <summary>
    ''' Slot 2 counterpart of HideQuickButton1; the same free-slot rule applies through LblCom2.
    ''' </summary>
    Private Sub HideQuickButton2()
        ImgCom2.Visible = False
        ClkImgCom2.Visible = False
        LblCom2.Visible = False
        PicCom2.Visible = False
        PictureBox7.Visible = False
        PictureBox8.Visible = False
        PictureBox9.Visible = False
        PictureBox10.Visible = False
    End Sub
    Private Sub HideQuickButton3()
        ImgCom3.Visible = False
        ClkImgCom3.Visible = False
        LblCom3.Visible = False
        PicCom3.Visible = False
        PictureBox11.Visible = False
        PictureBox12.Visible = False
        PictureBox13.Visible = False
        PictureBox14.Visible = False
    End Sub
    Private Sub HideQuickButton4()
        ImgCom4.Visible = False
        ClkImgCom4.Visible = False
        LblCom4.Visible = False
        PicCom4.Visible = False
        PictureBox15.Visible = False
        PictureBox16.Visible = False
        PictureBox17.Visible = False
        PictureBox18.Visible = False
    End Sub
    ''' <summary>
    ''' Each slot owns four decoration picture boxes. Slots 1 to 7 use ascending numbers (3–30), and
    ''' slots 8 to 17 use descending blocks starting at PictureBox91 and PictureBox128.
    ''' </summary>
    Private Sub HideQuickButton5()
        ImgCom5.Visible = False
        ClkImgCom5.Visible = False
        LblCom5.Visible = False
        PicCom5.Visible = False
        PictureBox19.Visible = False
        PictureBox20.Visible = False
        PictureBox21.Visible = False
        PictureBox22.Visible = False
    End Sub
    Private Sub HideQuickButton6()
        ImgCom6.Visible = False
        ClkImgCom6.Visible = False
        LblCom6.Visible = False
        PicCom6.Visible = False
        PictureBox23.Visible = False
        PictureBox24.Visible = False
        PictureBox25.Visible = False
        PictureBox26.Visible = False
    End Sub
    Private Sub HideQuickButton7()
        ImgCom7.Visible = False
        ClkImgCom7.Visible = False
        LblCom7.Visible = False
        PicCom7.Visible = False
        PictureBox27.Visible = False
        PictureBox28.Visible = False
        PictureBox29.Visible = False
        PictureBox30.Visible = False
    End Sub
    Private Sub HideQuickButton8()
        ImgCom8.Visible = False
        ClkImgCom8.Visible = False
        LblCom8.Visible = False
        PicCom8.Visible = False
        PictureBox91.Visible = False
        PictureBox92.Visible = False
        PictureBox93.Visible = False
        PictureBox94.Visible = False
    End Sub
    Private Sub HideQuickButton9()
        ImgCom9.Visible = False
        ClkImgCom9.Visible = False
        LblCom9.Visible = False
        PicCom9.Visible = False
        PictureBox87.Visible = False
        PictureBox88.Visible = False
        PictureBox89.Visible = False
        PictureBox90.Visible = False
    End Sub
    Private Sub HideQuickButton10()
        ImgCom10.Visible = False
        ClkImgCom10.Visible = False
        LblCom10.Visible = False
        PicCom10.Visible = False
        PictureBox83.Visible = False
        PictureBox84.Visible = False
        PictureBox85.Visible = False
        PictureBox86.Visible = False
    End Sub
    Private Sub HideQuickButton11()
        ImgCom11.Visible = False
        ClkImgCom11.Visible = False
        LblCom11.Visible = False
        PicCom11.Visible = False
        PictureBox79.Visible = False
        PictureBox80.Visible = False
        PictureBox81.Visible = False
        PictureBox82.Visible = False
    End Sub
    Private Sub HideQuickButton12()
        ImgCom12.Visible = False
        ClkImgCom12.Visible = False
        LblCom12.Visible = False
        PicCom12.Visible = False
        PictureBox75.Visible = False
        PictureBox76.Visible = False
        PictureBox77.Visible = False
        PictureBox78.Visible = False
    End Sub
    Private Sub HideQuickButton13()
        ImgCom13.Visible = False
        ClkImgCom13.Visible = False
        LblCom13.Visible = False
        PicCom13.Visible = False
        PictureBox71.Visible = False
        PictureBox72.Visible = False
        PictureBox73.Visible = False
        PictureBox74.Visible = False
    End Sub
    Private Sub HideQuickButton14()
        ImgCom14.Visible = False
        ClkImgCom14.Visible = False
        LblCom14.Visible = False
        PicCom14.Visible = False
        PictureBox67.Visible = False
        PictureBox68.Visible = False
        PictureBox69.Visible = False
        PictureBox70.Visible = False
    End Sub
    Private Sub HideQuickButton15()
        ImgCom15.Visible = False
        ClkImgCom15.Visible = False
        LblCom15.Visible = False
        PicCom15.Visible = False
        PictureBox128.Visible = False
        PictureBox129.Visible = False
        PictureBox130.Visible = False
        PictureBox131.Visible = False
    End Sub
    Private Sub HideQuickButton16()
        ImgCom16.Visible = False
        ClkImgCom16.Visible = False
        LblCom16.Visible = False
        PicCom16.Visible = False
        PictureBox124.Visible = False
        PictureBox125.Visible = False
        PictureBox126.Visible = False
        PictureBox127.Visible = False
    End Sub
    Private Sub HideQuickButton17()
        ImgCom17.Visible = False
        ClkImgCom17.Visible = False
        LblCom17.Visible = False
        PicCom17.Visible = False
        PictureBox120.Visible = False
        PictureBox121.Visible = False
        PictureBox122.Visible = False
        PictureBox123.Visible = False
    End Sub
    ''' <summary>
    ''' Rebuilds the quick-button page from the first row of the current submenu. It empties all 17
    ''' slots, fills them in query order until slot 17 is used or the rows run out, then shows both
    ''' paging arrows if anything was placed.
    ''' </summary>
    Public Sub RefreshQuickButtons()
        ' Starts False and becomes True for any row placed, whether or not the page filled. An
        ' empty result, or only rows named "none", leaves both arrows hidden.
        Dim ShowArrows As Boolean

        ' All slots must be marked free first, so that AddQuickButton starts placing rows at slot
        ' 1.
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
        HideQuickButton11()
        HideQuickButton12()
        HideQuickButton13()
        HideQuickButton14()
        HideQuickButton15()
        HideQuickButton16()
        HideQuickButton17()

        ' The paging arrows stay hidden until the query proves there is at least one real row.
        ImgCom72.Visible = False
        ImgCom73.Visible = False

        Call OpenQuickButtons()

        Dim conn As New SQLiteConnection(SQLConnectionString)

        ' The table name is joined into the SQL text because identifiers cannot be bound as
        ' parameters, while the submenu value is bound. The ORDER BY must match the queries in the
        ' arrow handlers, because those count row positions in this same order.
        Dim SqlCmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu ORDER BY ButtonOrder,ButtonName", conn)
        SqlCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)

        conn.Open()
        Dim reader As SQLiteDataReader = SqlCmd.ExecuteReader()
        Do While reader.Read()
            ' Rows whose trimmed, lower-cased name is "none" are skipped and take no slot.
            If Trim(LCase(reader("ButtonName").ToString())) <> "none" Then
                ' AddQuickButton returns True once slot 17 is used, which ends the read. For
                ' example, with 20 rows, rows 1–17 fill the page and rows 18–20 are reached only
                ' through the next-page arrow.
                If AddQuickButton(Trim(reader("ButtonName").ToString()), Trim(reader("ButtonPicture").ToString())) = True Then
                    ShowArrows = True
                    Exit Do
                Else
                    ShowArrows = True
                End If
            End If
        Loop

        ' The reader is closed before the connection it reads from.
        reader.Close()
        conn.Close()

        ' Both arrows are shown together; neither checks whether an earlier or later page actually
        ' exists.
        If ShowArrows = True Then
            ImgCom72.Visible = True
            ImgCom73.Visible = True

        End If

    End Sub
    ''' <summary>
    ''' Places one button in the first free slot, scanning slots 1 to 17 in order, where free means
    ''' LblComN is hidden. It returns False after filling slots 1–16, and True after filling slot 17
    ''' or when no slot is free. Callers treat True as "page is full, stop reading".
    ''' </summary>
    Private Function AddQuickButton(ByVal ButtonName As String, ByVal ButtonPicture As String) As Boolean
        AddQuickButton = False

        If LblCom1.Visible = False Then
            ' VB's And evaluates both operands, so FExists is called even when the picture is
            ' "none". An image is loaded only when both conditions hold; otherwise any picture
            ' left from an earlier page is cleared.
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom1, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom1, Nothing)
            End If
            ' The name is set before the slot is shown, so it never appears with stale text.
            LblCom1.Text = ButtonName
            ShowQuickButton1()
        ElseIf LblCom2.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom2, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom2, Nothing)
            End If
            LblCom2.Text = ButtonName
            ShowQuickButton2()
        ElseIf LblCom3.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom3, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom3, Nothing)
            End If
            LblCom3.Text = ButtonName
            ShowQuickButton3()
        ElseIf LblCom4.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom4, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom4, Nothing)
            End If
            LblCom4.Text = ButtonName
            ShowQuickButton4()
        ElseIf LblCom5.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom5, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom5, Nothing)
            End If
            LblCom5.Text = ButtonName
            ShowQuickButton5()
        ElseIf LblCom6.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom6, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom6, Nothing)
            End If
            LblCom6.Text = ButtonName
            ShowQuickButton6()
        ElseIf LblCom7.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom7, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom7, Nothing)
            End If
            LblCom7.Text = ButtonName
            ShowQuickButton7()

        ElseIf LblCom8.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom8, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom8, Nothing)
            End If
            LblCom8.Text = ButtonName
            ShowQuickButton8()

        ElseIf LblCom9.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom9, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom9, Nothing)
            End If
            LblCom9.Text = ButtonName
            ShowQuickButton9()

        ElseIf LblCom10.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom10, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom10, Nothing)
            End If
            LblCom10.Text = ButtonName
            ShowQuickButton10()

        ElseIf LblCom11.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom11, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom11, Nothing)
            End If
            LblCom11.Text = ButtonName
            ShowQuickButton11()

        ElseIf LblCom12.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom12, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom12, Nothing)
            End If
            LblCom12.Text = ButtonName
            ShowQuickButton12()

        ElseIf LblCom13.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom13, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom13, Nothing)
            End If
            LblCom13.Text = ButtonName
            ShowQuickButton13()

        ElseIf LblCom14.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom14, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom14, Nothing)
            End If
            LblCom14.Text = ButtonName
            ShowQuickButton14()

        ElseIf LblCom15.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom15, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom15, Nothing)
            End If
            LblCom15.Text = ButtonName
            ShowQuickButton15()

        ElseIf LblCom16.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom16, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom16, Nothing)
            End If
            LblCom16.Text = ButtonName
            ShowQuickButton16()

        ElseIf LblCom17.Visible = False Then
            If ButtonPicture <> "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom17, Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom17, Nothing)
            End If
            LblCom17.Text = ButtonName
            ShowQuickButton17()

            ' Only filling the last slot reports a full page. For example, the 17th placed row
            ' returns True here.
            AddQuickButton = True
        Else
            ' Every label is already visible, so nothing is placed and the caller is told to stop.
            AddQuickButton = True
        End If
    End Function

    Private Sub SetQuickPicture(ByVal Pic As PictureBox, ByVal NewImage As Drawing.Image)
        Dim OldImage As Drawing.Image = Pic.Image
        Pic.Image = NewImage
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Lets the user browse for a button image and copies the chosen path into Text18.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        With OpenFileDialog1
            ' Each filter entry allows only one extension, and the first entry (JPG) is the
            ' dialog's default selection.
            .Filter = "JPG files (*.jpg)|*.jpg|BMP files (*.bmp)|*.bmp|GIF files (*.gif)|*.gif|ICO files (*.ico)|*.ico|TIF files (*.tif)|*.tif|PIF files (*.pif)|*.pif|PNG files (*.png)|*.png|JPEG files (*.jpeg)|*.jpeg"
            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                ' The path is written only on OK; cancelling leaves Text18 as it was.
                Me.Text18.Text = .FileName

            End If
        End With
    End Sub

    ''' <summary>
    ''' Advances the submenu buttons (Button17 to Button24) to the next group of eight rows. It
    ''' reads every row in order and finds where the current last button sits. It fills the slots
    ''' from the row after it, then redraws the submenu buttons and resets the quick-button page.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click

        ' Shifts the button down one pixel for Pause(0.04), then back, as a visible press.
        Button16.Top = Button16.Top + 1
        Pause(0.04)
        Button16.Top = Button16.Top - 1

        Dim HaveRecords As Boolean
        Dim FillEmptyButtons As Boolean
        Dim FoundButtonName As Boolean
        'Erase any existing buttons '
        Call OpenQuickSubMenuButtons()

        'Add buttons'
        Dim conn = New SQLiteConnection(SQLConnectionString)
        ' Unlike the quick-button queries, this one has no SubMenu filter, so paging runs over
        ' every row in the table.
        Dim SqlCmd = New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder,ButtonName", conn)
        conn.Open()

        Dim reader As SQLiteDataReader = SqlCmd.ExecuteReader()
        Dim RecordCount As Integer


        Do While reader.Read()
            ' Only rows not named "none" are counted, so positions line up with pages of eight
            ' placed buttons.
            If Trim(LCase(reader("ButtonName").ToString())) <> "none" Then RecordCount = RecordCount + 1
            If FoundButtonName Then
                If FillEmptyButtons = False Then
                    ' Hiding happens only when the first row after the marker arrives. If
                    ' Button24's row is the last row, nothing is hidden and the current buttons
                    ' stay.
                    Call HideSubMenuButton17()
                    Call HideSubMenuButton18()
                    Call HideSubMenuButton19()
                    Call HideSubMenuButton20()
                    Call HideSubMenuButton21()
                    Call HideSubMenuButton22()
                    Call HideSubMenuButton23()
                    Call HideSubMenuButton24()
                    FillEmptyButtons = True
                End If

                If Trim(LCase(reader("ButtonName").ToString())) <> "none" Then
                    ' A True result ends the page. Any row placed sets HaveRecords, which triggers
                    ' the redraw below.
                    If AddQuickSubMenuButton(Trim(reader("ButtonName").ToString())) = True Then
                        HaveRecords = True
                        Exit Do
                    Else
                        HaveRecords = True
                    End If
                End If

            ElseIf Trim(Button24.Text) = Trim(reader("ButtonName").ToString()) And RecordCount Mod 8 = 0 Then
                ' The marker must be Button24's name at a position that is a multiple of 8. For
                ' example, if record 16 holds that name, 16 Mod 8 = 0, and records 17 onward fill
                ' the new page. The same name found at a non-boundary position is ignored.
                FoundButtonName = True
            End If
        Loop
        reader.Close()
        conn.Close()

        ' When no row follows the marker, neither the submenu buttons nor the quick buttons are
        ' redrawn.
        If HaveRecords Then
            Call ShowSubMenuButtons()
            ' The quick buttons are rebuilt from the first row of MainSubMenu after every submenu
            ' page change.
            Call RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Shows each submenu slot from 17 to 24 whose caption is not exactly "none". If any slot is
    ''' shown, it makes both paging buttons visible. Slot 17 goes through ClickSubMenuButton17
    ''' rather than a show routine. The paging buttons are never hidden here.
    ''' </summary>
    Private Sub ShowSubMenuButtons()

        Dim HaveRecord As Boolean

        If Button17.Text <> "none" Then
            Call ClickSubMenuButton17()
            HaveRecord = True
        End If

        If Button18.Text <> "none" Then
            Call ShowSubMenuButton18()
            HaveRecord = True
        End If

        If Button19.Text <> "none" Then
            Call ShowSubMenuButton19()
            HaveRecord = True
        End If

        If Button20.Text <> "none" Then
            Call ShowSubMenuButton20()
            HaveRecord = True
        End If

        If Button21.Text <> "none" Then
            Call ShowSubMenuButton21()
            HaveRecord = True
        End If


        If Button22.Text <> "none" Then
            Call ShowSubMenuButton22()
            HaveRecord = True
        End If

        If Button23.Text <> "none" Then
            Call ShowSubMenuButton23()
            HaveRecord = True
        End If


        If Button24.Text <> "none" Then
            Call ShowSubMenuButton24()
            HaveRecord = True
        End If


        ' Button16 and Button15 become visible together, regardless of which direction has more
        ' rows.
        If HaveRecord Then
            Button16.Visible = True
            Button15.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Moves the submenu buttons back one group of eight, using two passes over the same query. The
    ''' first pass finds Button17's row and works out where the previous group began. The second
    ''' pass skips up to that row and fills the slots from there.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click

        Button15.Top = Button15.Top + 1
        Pause(0.04)
        Button15.Top = Button15.Top - 1
        'Erase any existing buttons '
        Dim HaveRecords As Boolean
        Dim FillEmptyButtons As Boolean
        Dim FoundButtonName As Boolean
        Call OpenQuickSubMenuButtons()

        'Add buttons'
        Dim conn = New SQLiteConnection(SQLConnectionString)
        Dim SqlCmd = New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder,ButtonName", conn)
        conn.Open()

        Dim NormalReader As SQLiteDataReader = SqlCmd.ExecuteReader()
        Dim RecordCount As Integer
        Dim SkipCount As Integer

        Do While NormalReader.Read()
            If Trim(LCase(NormalReader("ButtonName").ToString())) <> "none" Then RecordCount = RecordCount + 1
            ' Only matches after the first eight rows count, since the first group has nothing
            ' before it. For example, if Button17 holds record 17, SkipCount becomes 9.
            If Trim(Button17.Text) = Trim(NormalReader("ButtonName").ToString()) And RecordCount > 8 Then
                FoundButtonName = True
                SkipCount = RecordCount - 8
                ' The count restarts so that the second pass numbers rows from 1 again.
                RecordCount = 0
                Exit Do
            End If
        Loop

        NormalReader.Close()


        If FoundButtonName = True Then
            ' The same command is executed again after the first reader is closed, so reading
            ' starts over at the first row.
            Dim ButtonReader As SQLiteDataReader = SqlCmd.ExecuteReader()

            Do While ButtonReader.Read()
                If Trim(LCase(ButtonReader("ButtonName").ToString())) <> "none" Then RecordCount = RecordCount + 1
                ' Once a start row is known, all eight slots are hidden on the first row read so
                ' the new group fills from slot 17.
                If FillEmptyButtons = False Then
                    Call HideSubMenuButton17()
                    Call HideSubMenuButton18()
                    Call HideSubMenuButton19()
                    Call HideSubMenuButton20()
                    Call HideSubMenuButton21()
                    Call HideSubMenuButton22()
                    Call HideSubMenuButton23()
                    Call HideSubMenuButton24()
                    FillEmptyButtons = True
                End If


                ' Rows before SkipCount are counted but not placed. With SkipCount 9, records 9
                ' onward are added until AddQuickSubMenuButton returns True. Records 9 to 16 make
                ' up the group of eight before record 17.
                If Trim(LCase(ButtonReader("ButtonName").ToString())) <> "none" And RecordCount >= SkipCount Then
                    If AddQuickSubMenuButton(Trim(ButtonReader("ButtonName").ToString())) = True Then
                        HaveRecords = True
                        Exit Do
                    Else
                        HaveRecords = True
                    End If
                End If
            Loop
            ButtonReader.Close()
        End If


        ' The connection closes on both paths, whether or not a start row was found.
        conn.Close()

        If HaveRecords Then
            Call ShowSubMenuButtons()
            Call RefreshQuickButtons()
        End If

    End Sub

    ''' <summary>
    ''' Moves the quick buttons to the next page of 17 rows within MainSubMenu. It reads rows in the
    ''' same order as RefreshQuickButtons and finds LblCom17's row at a page boundary. It empties
    ''' the slots and fills them from the following rows, leaving the arrows' visibility as it is.
    ''' </summary>
    Private Sub ImgCom73_Click(sender As Object, e As EventArgs) Handles ImgCom73.Click
        ImgCom73.Top = ImgCom73.Top + 1
        Pause(0.04)
        ImgCom73.Top = ImgCom73.Top - 1

        Dim RecordCount As Integer
        Dim FoundStartButton As Boolean
        Dim FillEmptyButtons As Boolean

        Call OpenQuickButtons()

        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim SqlCmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu ORDER BY ButtonOrder,ButtonName", conn)
        SqlCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        conn.Open()

        Dim ButtonReader As SQLiteDataReader = SqlCmd.ExecuteReader()


        Do While ButtonReader.Read()
            ' Only rows not named "none" are counted, so page boundaries fall every 17 placed
            ' buttons, matching how RefreshQuickButtons consumed rows.
            If Trim(LCase(ButtonReader("ButtonName").ToString())) <> "none" Then RecordCount = RecordCount + 1
            If FoundStartButton Then
                ' Clearing is delayed until a row exists past the marker. On the last page nothing
                ' is hidden and the current buttons remain.
                If FillEmptyButtons = False Then
                    Call HideQuickButton1()
                    Call HideQuickButton2()
                    Call HideQuickButton3()
                    Call HideQuickButton4()
                    Call HideQuickButton5()
                    Call HideQuickButton6()
                    Call HideQuickButton7()
                    Call HideQuickButton8()
                    Call HideQuickButton9()
                    Call HideQuickButton10()
                    Call HideQuickButton11()
                    Call HideQuickButton12()
                    Call HideQuickButton13()
                    Call HideQuickButton14()
                    Call HideQuickButton15()
                    Call HideQuickButton16()
                    Call HideQuickButton17()
                    FillEmptyButtons = True
                End If

                If Trim(LCase(ButtonReader("ButtonName").ToString())) <> "none" Then
                    ' Reading stops as soon as slot 17 is filled; leftover rows wait for the next
                    ' click.
                    If AddQuickButton(Trim(ButtonReader("ButtonName").ToString()), Trim(ButtonReader("ButtonPicture").ToString())) = True Then
                        Exit Do
                    End If
                End If
            ElseIf Trim(LblCom17.Text) = Trim(ButtonReader("ButtonName").ToString()) And RecordCount Mod 17 = 0 Then
                ' The marker must sit at a multiple of 17. For example, if LblCom17's name is row
                ' 34, rows 35 onward fill the page. Without that position check, a repeated name
                ' earlier in the list would start the page in the wrong place.
                FoundStartButton = True
            End If
        Loop
        ButtonReader.Close()
        conn.Close()

    End Sub

    ''' <summary>
    ''' Moves the quick buttons back one page of 17 rows within MainSubMenu, using two passes in the
    ''' same way as Button15_Click.
    ''' </summary>
    Private Sub ImgCom72_Click(sender As Object, e As EventArgs) Handles ImgCom72.Click
        ImgCom72.Top = ImgCom72.Top + 1
        Pause(0.04)
        ImgCom72.Top = ImgCom72.Top - 1

        'returns the previous buttons
        Dim RecordCount As Integer
        Dim FoundStartButton As Boolean
        Dim FillEmptyButtons As Boolean
        Dim SkipCount As Integer

        Call OpenQuickButtons()

        Dim conn = New SQLiteConnection(SQLConnectionString)
        Dim SqlCmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu ORDER BY ButtonOrder,ButtonName", conn)
        SqlCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)

        conn.Open()

        Dim NormalReader As SQLiteDataReader = SqlCmd.ExecuteReader()

        Do While NormalReader.Read()
            If Trim(LCase(NormalReader("ButtonName").ToString())) <> "none" Then RecordCount = RecordCount + 1
            ' The match must lie beyond the first page. For example, if LblCom1 holds row 35,
            ' SkipCount becomes 18. If it holds row 18, SkipCount becomes 1.
            If Trim(LblCom1.Text) = Trim(NormalReader("ButtonName").ToString()) And RecordCount > 17 Then
                FoundStartButton = True
                SkipCount = RecordCount - 17
                ' The count is reset so that the second pass compares fresh positions with
                ' SkipCount.
                RecordCount = 0
                Exit Do
            End If
        Loop
        NormalReader.Close()

        If FoundStartButton Then
            ' The command is run again from the first row; the first reader is already closed, so
            ' the connection is free.
            Dim ButtonReader As SQLiteDataReader = SqlCmd.ExecuteReader

            Do While ButtonReader.Read()
                If Trim(LCase(ButtonReader("ButtonName").ToString())) <> "none" Then RecordCount = RecordCount + 1
                ' All 17 slots are freed on the first row of the second pass, so AddQuickButton
                ' starts placing at slot 1.
                If FillEmptyButtons = False Then
                    Call HideQuickButton1()
                    Call HideQuickButton2()
                    Call HideQuickButton3()
                    Call HideQuickButton4()
                    Call HideQuickButton5()
                    Call HideQuickButton6()
                    Call HideQuickButton7()
                    Call HideQuickButton8()
                    Call HideQuickButton9()
                    Call HideQuickButton10()
                    Call HideQuickButton11()
                    Call HideQuickButton12()
                    Call HideQuickButton13()
                    Call HideQuickButton14()
                    Call HideQuickButton15()
                    Call HideQuickButton16()
                    Call HideQuickButton17()
                    FillEmptyButtons = True
                End If

                ' With SkipCount 18, rows 1 to 17 are skipped. Rows 18 to 34 fill slots 1 to 17,
                ' and filling slot 17 stops the read.
                If Trim(LCase(ButtonReader("ButtonName").ToString())) <> "none" And RecordCount >= SkipCount Then
                    If AddQuickButton(Trim(ButtonReader("ButtonName").ToString()), Trim(ButtonReader("ButtonPicture").ToString())) = True Then
                        Exit Do
                    End If
                End If
            Loop

            ButtonReader.Close()
        End If

        ' If LblCom1's row was not found past position 17, nothing is hidden or added, and the
        ' connection is simply closed.
        conn.Close()

    End Sub
End Class
