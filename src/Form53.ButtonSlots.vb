Imports System.Data.SQLite

Partial Friend Class Form53
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives Button20 the unselected sub-menu look: visible, white text and the PictureBox1 image.
    ''' The ShowSubMenuButton methods for 19, 21, 22 and 23 do the same for their own buttons. Focus
    ''' then returns to Text1, so typed input keeps landing there after the button appears.
    ''' </summary>
    Private Sub ShowSubMenuButton20()
        Button20.Visible = True
        Button20.ForeColor = Color.White
        Button20.BackgroundImage = PictureBox1.Image

        Text1.Focus()

    End Sub
    ''' <summary>
    ''' Gives Button19 the same unselected look as ShowSubMenuButton20. ShowSubMenuButtons calls it
    ''' when Button19's caption is anything other than "none".
    ''' </summary>
    Private Sub ShowSubMenuButton19()
        Button19.Visible = True
        Button19.ForeColor = Color.White
        Button19.BackgroundImage = PictureBox1.Image

        Text1.Focus()

    End Sub
    ''' <summary>
    ''' Gives Button21 the unselected look and hands focus back to Text1.
    ''' </summary>
    Private Sub ShowSubMenuButton21()
        Button21.Visible = True
        Button21.ForeColor = Color.White
        Button21.BackgroundImage = PictureBox1.Image

        Text1.Focus()

    End Sub
    ''' <summary>
    ''' Gives Button22 the unselected look and hands focus back to Text1.
    ''' </summary>
    Private Sub ShowSubMenuButton22()
        Button22.Visible = True
        Button22.ForeColor = Color.White
        Button22.BackgroundImage = PictureBox1.Image

        Text1.Focus()

    End Sub
    ''' <summary>
    ''' Gives Button23 the unselected look and hands focus back to Text1.
    ''' </summary>
    Private Sub ShowSubMenuButton23()
        Button23.Visible = True
        Button23.ForeColor = Color.White
        Button23.BackgroundImage = PictureBox1.Image

        Text1.Focus()

    End Sub
    ''' <summary>
    ''' Marks Button17 as the chosen category: WhiteSmoke text, the PictureBox2 image in place of
    ''' PictureBox1, and its caption copied into MainSubMenu. RefreshQuickButtons filters its item
    ''' query by MainSubMenu, so one of these ClickSubMenuButton methods must run before a refresh
    ''' for the new category's items to load.
    ''' </summary>
    Private Sub ClickSubMenuButton17()
        Button17.Visible = True
        Button17.ForeColor = Color.WhiteSmoke
        Button17.BackgroundImage = PictureBox2.Image

        ' MainSubMenu takes the caption exactly as written, so the button text has to match the
        ' SubMenu column values for the query to return rows.
        MainSubMenu = Button17.Text

    End Sub

    ''' <summary>
    ''' Selects Button24 as the category in the same way as ClickSubMenuButton17.
    ''' </summary>
    Private Sub ClickSubMenuButton24()
        Button24.Visible = True
        Button24.ForeColor = Color.WhiteSmoke
        Button24.BackgroundImage = PictureBox2.Image

        MainSubMenu = Button24.Text

    End Sub
    ''' <summary>
    ''' Each ClickSubMenuButton method changes only its own button. A button selected earlier keeps
    ''' its PictureBox2 look until something else restyles it.
    ''' </summary>
    Private Sub ClickSubMenuButton18()
        Button18.Visible = True
        Button18.ForeColor = Color.WhiteSmoke
        Button18.BackgroundImage = PictureBox2.Image

        MainSubMenu = Button18.Text

    End Sub
    ''' <summary>
    ''' Selects Button20 as the category; MainSubMenu now holds its caption.
    ''' </summary>
    Private Sub ClickSubMenuButton20()
        Button20.Visible = True
        Button20.ForeColor = Color.WhiteSmoke
        Button20.BackgroundImage = PictureBox2.Image

        MainSubMenu = Button20.Text

    End Sub
    ''' <summary>
    ''' Selects Button19 as the category; MainSubMenu now holds its caption.
    ''' </summary>
    Private Sub ClickSubMenuButton19()
        Button19.Visible = True
        Button19.ForeColor = Color.WhiteSmoke
        Button19.BackgroundImage = PictureBox2.Image

        MainSubMenu = Button19.Text

    End Sub
    ''' <summary>
    ''' Selects Button21 as the category; MainSubMenu now holds its caption.
    ''' </summary>
    Private Sub ClickSubMenuButton21()
        Button21.Visible = True
        Button21.ForeColor = Color.WhiteSmoke
        Button21.BackgroundImage = PictureBox2.Image

        MainSubMenu = Button21.Text

    End Sub
    ''' <summary>
    ''' Selects Button22 as the category; MainSubMenu now holds its caption.
    ''' </summary>
    Private Sub ClickSubMenuButton22()
        Button22.Visible = True
        Button22.ForeColor = Color.WhiteSmoke
        Button22.BackgroundImage = PictureBox2.Image

        MainSubMenu = Button22.Text

    End Sub
    ''' <summary>
    ''' Selects Button23 as the category; MainSubMenu now holds its caption.
    ''' </summary>
    Private Sub ClickSubMenuButton23()
        Button23.Visible = True
        Button23.ForeColor = Color.WhiteSmoke
        Button23.BackgroundImage = PictureBox2.Image

        MainSubMenu = Button23.Text

    End Sub
    ''' <summary>
    ''' Hides all four controls of item slot 1. AddQuickButton treats a hidden LblCom1 as a free
    ''' slot, so after this call slot 1 is the first one refilled.
    ''' </summary>
    Private Sub HideQuickButton1()
        ImgCom1.Visible = False
        ClkImgCom1.Visible = False
        LblCom1.Visible = False
        PicCom1.Visible = False
    End Sub
    ''' <summary>
    ''' Frees slot 2 in the same way. Its label being hidden is what lets AddQuickButton reuse it.
    ''' </summary>
    Private Sub HideQuickButton2()
        ImgCom2.Visible = False
        ClkImgCom2.Visible = False
        LblCom2.Visible = False
        PicCom2.Visible = False
    End Sub
    Private Sub HideQuickButton3()
        ImgCom3.Visible = False
        ClkImgCom3.Visible = False
        LblCom3.Visible = False
        PicCom3.Visible = False
    End Sub
    Private Sub HideQuickButton4()
        ImgCom4.Visible = False
        ClkImgCom4.Visible = False
        LblCom4.Visible = False
        PicCom4.Visible = False
    End Sub
    Private Sub HideQuickButton5()
        ImgCom5.Visible = False
        ClkImgCom5.Visible = False
        LblCom5.Visible = False
        PicCom5.Visible = False
    End Sub
    Private Sub HideQuickButton6()
        ImgCom6.Visible = False
        ClkImgCom6.Visible = False
        LblCom6.Visible = False
        PicCom6.Visible = False
    End Sub
    Private Sub HideQuickButton7()
        ImgCom7.Visible = False
        ClkImgCom7.Visible = False
        LblCom7.Visible = False
        PicCom7.Visible = False
    End Sub
    Private Sub HideQuickButton8()
        ImgCom8.Visible = False
        ClkImgCom8.Visible = False
        LblCom8.Visible = False
        PicCom8.Visible = False
    End Sub
    Private Sub HideQuickButton9()
        ImgCom9.Visible = False
        ClkImgCom9.Visible = False
        LblCom9.Visible = False
        PicCom9.Visible = False
    End Sub
    Private Sub HideQuickButton10()
        ImgCom10.Visible = False
        ClkImgCom10.Visible = False
        LblCom10.Visible = False
        PicCom10.Visible = False
    End Sub
    ''' <summary>
    ''' Frees slot 11. Every slot's Hide method clears ClkImgCom too, so no slot keeps that control
    ''' showing across a refresh.
    ''' </summary>
    Private Sub HideQuickbutton11()
        ImgCom11.Visible = False
        ClkImgCom11.Visible = False
        LblCom11.Visible = False
        PicCom11.Visible = False
    End Sub
    Private Sub HideQuickbutton12()
        ImgCom12.Visible = False
        ClkImgCom12.Visible = False
        LblCom12.Visible = False
        PicCom12.Visible = False
    End Sub
    Private Sub HideQuickbutton13()
        ImgCom13.Visible = False
        ClkImgCom13.Visible = False
        LblCom13.Visible = False
        PicCom13.Visible = False
    End Sub
    Private Sub HideQuickbutton14()
        ImgCom14.Visible = False
        ClkImgCom14.Visible = False
        LblCom14.Visible = False
        PicCom14.Visible = False
    End Sub
    Private Sub HideQuickbutton15()
        ImgCom15.Visible = False
        ClkImgCom15.Visible = False
        LblCom15.Visible = False
        PicCom15.Visible = False
    End Sub
    Private Sub HideQuickbutton16()
        ImgCom16.Visible = False
        ClkImgCom16.Visible = False
        LblCom16.Visible = False
        PicCom16.Visible = False
    End Sub
    Private Sub HideQuickbutton17()
        ImgCom17.Visible = False
        ClkImgCom17.Visible = False
        LblCom17.Visible = False
        PicCom17.Visible = False
    End Sub
    Private Sub HideQuickbutton18()
        ImgCom18.Visible = False
        ClkImgCom18.Visible = False
        LblCom18.Visible = False
        PicCom18.Visible = False
    End Sub
    Private Sub HideQuickbutton19()
        ImgCom19.Visible = False
        ClkImgCom19.Visible = False
        LblCom19.Visible = False
        PicCom19.Visible = False
    End Sub
    Private Sub HideQuickButton20()
        ImgCom20.Visible = False
        ClkImgCom20.Visible = False
        LblCom20.Visible = False
        PicCom20.Visible = False
    End Sub
    Private Sub HideQuickbutton21()
        ImgCom21.Visible = False
        ClkImgCom21.Visible = False
        LblCom21.Visible = False
        PicCom21.Visible = False
    End Sub
    Private Sub HideQuickbutton22()
        ImgCom22.Visible = False
        ClkImgCom22.Visible = False
        LblCom22.Visible = False
        PicCom22.Visible = False
    End Sub
    Private Sub HideQuickbutton23()
        ImgCom23.Visible = False
        ClkImgCom23.Visible = False
        LblCom23.Visible = False
        PicCom23.Visible = False
    End Sub
    ''' <summary>
    ''' Frees slot 24, the last slot. With it hidden, AddQuickButton can place one more item before
    ''' it reports the grid full.
    ''' </summary>
    Private Sub HideQuickbutton24()
        ImgCom24.Visible = False
        ClkImgCom24.Visible = False
        LblCom24.Visible = False
        PicCom24.Visible = False
    End Sub
    ''' <summary>
    ''' The modifier helpers numbered 77 to 84 map to Button6, Button7, Button8, Button27, Button26,
    ''' Button14, Button25 and Button13, in that order. This is also the order in which
    ''' AddModifierButton fills them, so this method clears the first slot AddModifierButton will
    ''' reuse.
    ''' </summary>
    Private Sub HideModifierButton77()
        Button6.Visible = False
    End Sub
    Private Sub HideModifierButton78()
        Button7.Visible = False
    End Sub
    Private Sub HideModifierButton79()
        Button8.Visible = False
    End Sub
    Private Sub HideModifierButton80()
        Button27.Visible = False
    End Sub
    Private Sub HideModifierButton81()
        Button26.Visible = False
    End Sub
    Private Sub HideModifierButton82()
        Button14.Visible = False
    End Sub
    Private Sub HideModifierButton83()
        Button25.Visible = False
    End Sub
    ''' <summary>
    ''' Clears Button13, the last modifier slot. The next AddModifierButton call that reaches this
    ''' slot fills it and returns True.
    ''' </summary>
    Private Sub HideModifierButton84()
        Button13.Visible = False
    End Sub
    ''' <summary>
    ''' The Show counterparts make a modifier slot visible without touching its text, so the slot
    ''' shows whatever caption AddModifierButton last wrote there.
    ''' </summary>
    Private Sub ShowModifierButton77()
        Button6.Visible = True
    End Sub
    Private Sub ShowModifierButton78()
        Button7.Visible = True
    End Sub
    Private Sub ShowModifierButton79()
        Button8.Visible = True
    End Sub
    Private Sub ShowModifierButton80()
        Button27.Visible = True
    End Sub
    Private Sub ShowModifierButton81()
        Button26.Visible = True
    End Sub
    Private Sub ShowModifierButton82()
        Button14.Visible = True
    End Sub
    Private Sub ShowModifierButton83()
        Button25.Visible = True
    End Sub
    ''' <summary>
    ''' Shows Button13, the eighth modifier slot in AddModifierButton's order.
    ''' </summary>
    Private Sub ShowModifierButton84()
        Button13.Visible = True
    End Sub
    ''' <summary>
    ''' Shows ImgCom1, LblCom1 and PicCom1 but keeps ClkImgCom1 hidden. A freshly filled slot
    ''' therefore never shows that control, whatever its state was before the refresh.
    ''' </summary>
    Private Sub ShowQuickButton1()
        ImgCom1.Visible = True
        ClkImgCom1.Visible = False
        LblCom1.Visible = True
        PicCom1.Visible = True
    End Sub
    Private Sub ShowQuickButton2()
        ImgCom2.Visible = True
        ClkImgCom2.Visible = False
        LblCom2.Visible = True
        PicCom2.Visible = True
    End Sub
    Private Sub ShowQuickButton3()
        ImgCom3.Visible = True
        ClkImgCom3.Visible = False
        LblCom3.Visible = True
        PicCom3.Visible = True
    End Sub
    Private Sub ShowQuickButton4()
        ImgCom4.Visible = True
        ClkImgCom4.Visible = False
        LblCom4.Visible = True
        PicCom4.Visible = True
    End Sub
    Private Sub ShowQuickButton5()
        ImgCom5.Visible = True
        ClkImgCom5.Visible = False
        LblCom5.Visible = True
        PicCom5.Visible = True
    End Sub
    Private Sub ShowQuickButton6()
        ImgCom6.Visible = True
        ClkImgCom6.Visible = False
        LblCom6.Visible = True
        PicCom6.Visible = True
    End Sub
    Private Sub ShowQuickButton7()
        ImgCom7.Visible = True
        ClkImgCom7.Visible = False
        LblCom7.Visible = True
        PicCom7.Visible = True
    End Sub
    Private Sub ShowQuickButton8()
        ImgCom8.Visible = True
        ClkImgCom8.Visible = False
        LblCom8.Visible = True
        PicCom8.Visible = True
    End Sub
    Private Sub ShowQuickButton9()
        ImgCom9.Visible = True
        ClkImgCom9.Visible = False
        LblCom9.Visible = True
        PicCom9.Visible = True
    End Sub
    Private Sub ShowQuickButton10()
        ImgCom10.Visible = True
        ClkImgCom10.Visible = False
        LblCom10.Visible = True
        PicCom10.Visible = True
    End Sub
    Private Sub ShowQuickButton11()
        ImgCom11.Visible = True
        ClkImgCom11.Visible = False
        LblCom11.Visible = True
        PicCom11.Visible = True
    End Sub
    Private Sub ShowQuickButton12()
        ImgCom12.Visible = True
        ClkImgCom12.Visible = False
        LblCom12.Visible = True
        PicCom12.Visible = True
    End Sub
    Private Sub ShowQuickButton13()
        ImgCom13.Visible = True
        ClkImgCom13.Visible = False
        LblCom13.Visible = True
        PicCom13.Visible = True
    End Sub
    Private Sub ShowQuickButton14()
        ImgCom14.Visible = True
        ClkImgCom14.Visible = False
        LblCom14.Visible = True
        PicCom14.Visible = True
    End Sub
    Private Sub ShowQuickButton15()
        ImgCom15.Visible = True
        ClkImgCom15.Visible = False
        LblCom15.Visible = True
        PicCom15.Visible = True
    End Sub
    Private Sub ShowQuickButton16()
        ImgCom16.Visible = True
        ClkImgCom16.Visible = False
        LblCom16.Visible = True
        PicCom16.Visible = True
    End Sub
    Private Sub ShowQuickButton17()
        ImgCom17.Visible = True
        ClkImgCom17.Visible = False
        LblCom17.Visible = True
        PicCom17.Visible = True
    End Sub
    Private Sub ShowQuickButton18()
        ImgCom18.Visible = True
        ClkImgCom18.Visible = False
        LblCom18.Visible = True
        PicCom18.Visible = True
    End Sub
    Private Sub ShowQuickButton19()
        ImgCom19.Visible = True
        ClkImgCom19.Visible = False
        LblCom19.Visible = True
        PicCom19.Visible = True
    End Sub
    Private Sub ShowQuickButton20()
        ImgCom20.Visible = True
        ClkImgCom20.Visible = False
        LblCom20.Visible = True
        PicCom20.Visible = True
    End Sub
    Private Sub ShowQuickButton21()
        ImgCom21.Visible = True
        ClkImgCom21.Visible = False
        LblCom21.Visible = True
        PicCom21.Visible = True
    End Sub
    Private Sub ShowQuickButton22()
        ImgCom22.Visible = True
        ClkImgCom22.Visible = False
        LblCom22.Visible = True
        PicCom22.Visible = True
    End Sub
    Private Sub ShowQuickButton23()
        ImgCom23.Visible = True
        ClkImgCom23.Visible = False
        LblCom23.Visible = True
        PicCom23.Visible = True
    End Sub
    ''' <summary>
    ''' Showing slot 24 makes all 24 labels visible once the earlier slots are filled, so any
    ''' further AddQuickButton call falls through to its final branch.
    ''' </summary>
    Private Sub ShowQuickButton24()
        ImgCom24.Visible = True
        ClkImgCom24.Visible = False
        LblCom24.Visible = True
        PicCom24.Visible = True
    End Sub

    ''' <summary>
    ''' Puts ButtonName on the first hidden sub-menu button, checking Button17 through Button24 in
    ''' order, and makes that button visible. It returns True when this call filled Button24 or when
    ''' every slot was already visible; in the second case the name is dropped. For example, with
    ''' Button17 to Button23 visible, a call fills Button24 and returns True, and a further call
    ''' changes nothing and returns True again.
    ''' </summary>
    Private Function AddQuickSubMenuButton(ByVal ButtonName As String) As Boolean
        ' False is the default result: a slot was filled and more slots remain.
        AddQuickSubMenuButton = False

        If Button17.Visible = False Then
            Button17.Text = ButtonName
            Button17.Visible = True
        ElseIf Button18.Visible = False Then
            Button18.Text = ButtonName
            Button18.Visible = True
        ElseIf Button19.Visible = False Then
            Button19.Text = ButtonName
            Button19.Visible = True
        ElseIf Button20.Visible = False Then
            Button20.Text = ButtonName
            Button20.Visible = True
        ElseIf Button21.Visible = False Then
            Button21.Text = ButtonName
            Button21.Visible = True
        ElseIf Button22.Visible = False Then
            Button22.Text = ButtonName
            Button22.Visible = True
        ElseIf Button23.Visible = False Then
            Button23.Text = ButtonName
            Button23.Visible = True
        ElseIf Button24.Visible = False Then
            Button24.Text = ButtonName
            Button24.Visible = True
            AddQuickSubMenuButton = True
        Else
            AddQuickSubMenuButton = True
        End If

    End Function
    ''' <summary>
    ''' Rebuilds the item grid for the category in MainSubMenu. It clears every slot, reads that
    ''' category's rows from TableString ordered by ButtonOrder and then ButtonName, and passes each
    ''' row to AddQuickButton. At the end it shows Button30 and Button31 if any row reached
    ''' AddQuickButton.
    ''' </summary>
    Public Sub RefreshQuickButtons()
        '**********************************************************************************************
        'Hide All Buttons, Will then Rebuild
        '**********************************************************************************************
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

        ' Release the pictures the slots held, so their files are unlocked before the rebuild.
        PicCom1.Image = ReleaseImage(PicCom1.Image)
        PicCom2.Image = ReleaseImage(PicCom2.Image)
        PicCom3.Image = ReleaseImage(PicCom3.Image)
        PicCom4.Image = ReleaseImage(PicCom4.Image)
        PicCom5.Image = ReleaseImage(PicCom5.Image)
        PicCom6.Image = ReleaseImage(PicCom6.Image)
        PicCom7.Image = ReleaseImage(PicCom7.Image)
        PicCom8.Image = ReleaseImage(PicCom8.Image)
        PicCom9.Image = ReleaseImage(PicCom9.Image)
        PicCom10.Image = ReleaseImage(PicCom10.Image)
        PicCom11.Image = ReleaseImage(PicCom11.Image)
        PicCom12.Image = ReleaseImage(PicCom12.Image)
        PicCom13.Image = ReleaseImage(PicCom13.Image)
        PicCom14.Image = ReleaseImage(PicCom14.Image)
        PicCom15.Image = ReleaseImage(PicCom15.Image)
        PicCom16.Image = ReleaseImage(PicCom16.Image)
        PicCom17.Image = ReleaseImage(PicCom17.Image)
        PicCom18.Image = ReleaseImage(PicCom18.Image)
        PicCom19.Image = ReleaseImage(PicCom19.Image)
        PicCom20.Image = ReleaseImage(PicCom20.Image)
        PicCom21.Image = ReleaseImage(PicCom21.Image)
        PicCom22.Image = ReleaseImage(PicCom22.Image)
        PicCom23.Image = ReleaseImage(PicCom23.Image)
        PicCom24.Image = ReleaseImage(PicCom24.Image)

        ' The paging buttons start hidden and are shown again only at the end, after at least one
        ' row reached AddQuickButton, so an empty category leaves them off.
        Button31.Visible = False
        Button30.Visible = False

        Call OpenQuickButtons()

        Dim SQLQuickSelect As String
        ' A connection is built from SQLConnectionString for this read alone and is closed once
        ' the loop finishes.
        Dim SQLQuickConnect As New SQLiteConnection(SQLConnectionString)
        Dim SQLQuickReader As SQLiteDataReader
        Dim SQLQuickCommand As SQLiteCommand
        Dim NotFullYet As Boolean

        ' The table name is joined into the text because a parameter can't stand for a table name,
        ' while the category value goes through @SubMenu. Rows with equal ButtonOrder are sorted
        ' by ButtonName.
        SQLQuickSelect = "SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu ORDER BY ButtonOrder,ButtonName"
        SQLQuickCommand = New SQLiteCommand(SQLQuickSelect, SQLQuickConnect)
        ' MainSubMenu is bound at this point, so it must already hold the chosen category when the
        ' refresh starts.
        SQLQuickCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLQuickConnect.Open()
        SQLQuickReader = SQLQuickCommand.ExecuteReader
        Do While SQLQuickReader.Read
            ' Rows whose trimmed, lower-cased name is "none" are skipped. For example, " NONE "
            ' becomes "none" and adds nothing, while "Nonex" is kept.
            If Trim(LCase(SQLQuickReader.Item("ButtonName").ToString)) <> "none" Then
                ' The name and picture path are trimmed before use. The path is not lower-cased,
                ' so AddQuickButton's "none" test matches only that exact lower-case spelling.
                If AddQuickButton(Trim(SQLQuickReader.Item("ButtonName").ToString), Trim(SQLQuickReader.Item("ButtonPicture").ToString)) = True Then
                    ' True from AddQuickButton means slot 24 was just filled or no slot was free,
                    ' so the loop stops and later rows are never read. With 30 matching rows, rows
                    ' 25 to 30 do not appear.
                    NotFullYet = True
                    Exit Do
                Else
                    ' NotFullYet is set in both branches, so it ends True whenever at least one
                    ' row reached AddQuickButton, not only when the grid ran out of room.
                    NotFullYet = True
                End If
            End If
        Loop
        ' The reader and connection are closed here whether the loop read every row or left early
        ' through Exit Do.
        SQLQuickReader.Close()
        SQLQuickConnect.Close()


        ' NotFullYet starts False, so a category with no usable rows keeps both paging buttons
        ' hidden.
        If NotFullYet = True Then
            Button30.Visible = True
            Button31.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Disposes the given image, if any, and returns Nothing for the slot to hold.
    ''' </summary>
    Private Function ReleaseImage(ByVal OldImage As System.Drawing.Image) As System.Drawing.Image
        If OldImage IsNot Nothing Then OldImage.Dispose()
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills the first slot, searched from 1 to 24, whose LblCom label is hidden. It loads the
    ''' picture, sets the label text, then shows the slot through its ShowQuickButton method, which
    ''' makes the label visible and so marks the slot taken for the next call. It returns True when
    ''' slot 24 was just filled or all slots were taken; in the second case the item is dropped.
    ''' </summary>
    Private Function AddQuickButton(ByVal ButtonName As String, ByVal ButtonPicture As String) As Boolean
        '******************************************************************************************
        'AddQuickButton = True if no more room for buttons
        '******************************************************************************************
        AddQuickButton = False

        If LblCom1.Visible = False Then

            ' The picture loads only when the path is not "none" and FExists returns True.
            ' Otherwise the slot's earlier image is cleared, so a reused slot can't show an old
            ' picture. VB's And evaluates both sides, so FExists runs even for "none".
            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                ' Image.FromFile reads the path as given; a relative path resolves against the
                ' process's current directory.
                SetQuickPicture(PicCom1, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom1, Nothing)
            End If

            ' The label text is set before ShowQuickButton1 makes it visible, so the slot never
            ' appears with the previous item's name.
            LblCom1.Text = ButtonName
            ShowQuickButton1()
        ElseIf LblCom2.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom2, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom2, Nothing)
            End If

            LblCom2.Text = ButtonName
            ShowQuickButton2()
        ElseIf LblCom3.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom3, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom3, Nothing)
            End If

            LblCom3.Text = ButtonName
            ShowQuickButton3()
        ElseIf LblCom4.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom4, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom4, Nothing)
            End If

            LblCom4.Text = ButtonName
            ShowQuickButton4()
        ElseIf LblCom5.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom5, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom5, Nothing)
            End If

            LblCom5.Text = ButtonName
            ShowQuickButton5()
        ElseIf LblCom6.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom6, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom6, Nothing)
            End If

            LblCom6.Text = ButtonName
            ShowQuickButton6()
        ElseIf LblCom7.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom7, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom7, Nothing)
            End If

            LblCom7.Text = ButtonName
            ShowQuickButton7()
        ElseIf LblCom8.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom8, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom8, Nothing)
            End If

            LblCom8.Text = ButtonName
            ShowQuickButton8()
        ElseIf LblCom9.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom9, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom9, Nothing)
            End If

            LblCom9.Text = ButtonName
            ShowQuickButton9()
        ElseIf LblCom10.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom10, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom10, Nothing)
            End If

            LblCom10.Text = ButtonName
            ShowQuickButton10()
        ElseIf LblCom11.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom11, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom11, Nothing)
            End If

            LblCom11.Text = ButtonName
            ShowQuickButton11()
        ElseIf LblCom12.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom12, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom12, Nothing)
            End If

            LblCom12.Text = ButtonName
            ShowQuickButton12()
        ElseIf LblCom13.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom13, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom13, Nothing)
            End If

            LblCom13.Text = ButtonName
            ShowQuickButton13()
        ElseIf LblCom14.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom14, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom14, Nothing)
            End If

            LblCom14.Text = ButtonName
            ShowQuickButton14()
        ElseIf LblCom15.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom15, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom15, Nothing)
            End If

            LblCom15.Text = ButtonName
            ShowQuickButton15()
        ElseIf LblCom16.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom16, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom16, Nothing)
            End If

            LblCom16.Text = ButtonName
            ShowQuickButton16()
        ElseIf LblCom17.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom17, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom17, Nothing)
            End If

            LblCom17.Text = ButtonName
            ShowQuickButton17()
        ElseIf LblCom18.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom18, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom18, Nothing)
            End If

            LblCom18.Text = ButtonName
            ShowQuickButton18()
        ElseIf LblCom19.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom19, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom19, Nothing)
            End If

            LblCom19.Text = ButtonName
            ShowQuickButton19()
        ElseIf LblCom20.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom20, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom20, Nothing)
            End If

            LblCom20.Text = ButtonName
            ShowQuickButton20()
        ElseIf LblCom21.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom21, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom21, Nothing)
            End If

            LblCom21.Text = ButtonName
            ShowQuickButton21()
        ElseIf LblCom22.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom22, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom22, Nothing)
            End If

            LblCom22.Text = ButtonName
            ShowQuickButton22()
        ElseIf LblCom23.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom23, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom23, Nothing)
            End If

            LblCom23.Text = ButtonName
            ShowQuickButton23()
        ElseIf LblCom24.Visible = False Then

            If ButtonPicture <> "none" And FExists(ButtonPicture) = True Then
                SetQuickPicture(PicCom24, System.Drawing.Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom24, Nothing)
            End If

            LblCom24.Text = ButtonName
            ShowQuickButton24()
            ' Filling slot 24 returns True at once, so RefreshQuickButtons stops before reading
            ' another row instead of finding the grid full on the next call.
            AddQuickButton = True
        Else
            ' Reached only when all 24 labels were already visible; the item is placed nowhere.
            AddQuickButton = True
        End If

    End Function

    Private Sub SetQuickPicture(ByVal Pic As System.Windows.Forms.PictureBox, ByVal NewImage As System.Drawing.Image)
        Dim OldImage As System.Drawing.Image = Pic.Image
        Pic.Image = NewImage
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same first-free-slot scheme for modifier buttons, in the order Button6, Button7,
    ''' Button8, Button27, Button26, Button14, Button25, Button13. It returns True when Button13 was
    ''' just filled or nothing was free, and in the latter case the name is lost.
    ''' </summary>
    Private Function AddModifierButton(ByVal ButtonName As String) As Boolean
        '******************************************************************************************
        'AddModifierButton = True if no more room for modifier buttons
        '******************************************************************************************

        AddModifierButton = False

        If Button6.Visible = False Then
            Button6.Text = ButtonName
            Button6.Visible = True
        ElseIf Button7.Visible = False Then
            Button7.Text = ButtonName
            Button7.Visible = True
        ElseIf Button8.Visible = False Then
            Button8.Text = ButtonName
            Button8.Visible = True
        ElseIf Button27.Visible = False Then
            Button27.Text = ButtonName
            Button27.Visible = True
        ElseIf Button26.Visible = False Then
            Button26.Text = ButtonName
            Button26.Visible = True
        ElseIf Button14.Visible = False Then
            Button14.Text = ButtonName
            Button14.Visible = True
        ElseIf Button25.Visible = False Then
            Button25.Text = ButtonName
            Button25.Visible = True
        ElseIf Button13.Visible = False Then
            Button13.Text = ButtonName
            Button13.Visible = True
            AddModifierButton = True
        Else
            AddModifierButton = True
        End If

    End Function
    ''' <summary>
    ''' Walks Button17 to Button24 and shows each button whose caption is not exactly "none".
    ''' Button17 is shown selected through ClickSubMenuButton17, which also sets MainSubMenu, while
    ''' the others get the unselected look. If any button was shown, Button16 and Button15 are made
    ''' visible as well.
    ''' </summary>
    Private Sub ShowSubMenuButtons()
        '*********************************************************************************
        'Show the Filled in SubMenu Buttons
        '*********************************************************************************
        Dim SubMenuButtonsVisible As Boolean

        ' This test is case-sensitive and untrimmed, unlike RefreshQuickButtons's test of item
        ' names, so a caption of "None" is shown as a real button.
        If Button17.Text <> "none" Then
            ' Using the Click variant for Button17 makes the first sub-menu the default category,
            ' so a RefreshQuickButtons call that follows loads its items.
            Call ClickSubMenuButton17()
            SubMenuButtonsVisible = True
        End If

        If Button18.Text <> "none" Then
            Call ShowSubMenuButton18()
            SubMenuButtonsVisible = True
        End If

        If Button19.Text <> "none" Then
            Call ShowSubMenuButton19()
            SubMenuButtonsVisible = True
        End If

        If Button20.Text <> "none" Then
            Call ShowSubMenuButton20()
            SubMenuButtonsVisible = True
        End If

        If Button21.Text <> "none" Then
            Call ShowSubMenuButton21()
            SubMenuButtonsVisible = True
        End If

        If Button22.Text <> "none" Then
            Call ShowSubMenuButton22()
            SubMenuButtonsVisible = True
        End If

        If Button23.Text <> "none" Then
            Call ShowSubMenuButton23()
            SubMenuButtonsVisible = True
        End If

        If Button24.Text <> "none" Then
            Call ShowSubMenuButton24()
            SubMenuButtonsVisible = True
        End If


        ' If every caption equals "none", SubMenuButtonsVisible stays False and Button16 and
        ' Button15 keep whatever visibility they already had.
        If SubMenuButtonsVisible = True Then
            Button16.Visible = True
            Button15.Visible = True
        End If

    End Sub

End Class
