Imports System.Data.SQLite

Partial Class Form37
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox87 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox88 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox89 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox90 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox91 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox92 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox93 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox94 As System.Windows.Forms.PictureBox

#Region "عملیات کلیک روی دکمه های نوار کوچک"

    ''' <summary>
    ''' Closes this window and hands control back to Form1. Form1 is refreshed before it is shown
    ''' and activated, so it appears with its sub-menu strip already rebuilt.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Moves the button down one pixel before Pause and back up after it. Each click handler
        ' here starts with the same nudge.
        Button3.Top += 1
        Pause(0.04)
        Button3.Top -= 1

        ' Me.Close returns to this handler, so the three Form1 calls below still run once this
        ' form has closed.
        Me.Close()
        Form1.RefreshSubMenuButtons()
        Form1.Show()
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' Selects the first sub-menu slot. It records the slot's caption in MainSubMenu, highlights
    ''' the slot, clears any other highlighted slot, then calls RefreshQuickButtons.
    ''' RefreshSubMenuButtons also calls this handler directly to pick a default entry after
    ''' loading.
    ''' </summary>
    Private Sub button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        Button17.Top += 1
        Pause(0.04)
        Button17.Top -= 1

        ' ClickSubMenuButton17 assigns the same caption again, so MainSubMenu ends with this text
        ' either way.
        MainSubMenu = Button17.Text
        ' The Visible guard keeps a hidden slot, whose caption is "none", from being highlighted.
        If Button17.Visible = True Then ClickSubMenuButton17()
        ' A slot whose ForeColor is WhiteSmoke is the one highlighted earlier, and
        ' ShowSubMenuButtonN returns it to the White, PictureBox1 look. Button17 is left out of
        ' this list; if it were included, its own highlight would be undone straight away. Hidden
        ' slots are always White, so these calls never make a hidden slot visible again.
        If Button24.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton24()
        If Button18.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton18()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
        ' Runs last, after MainSubMenu holds the chosen slot's caption and the highlight has
        ' moved.
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Follows the same pattern as button17_Click for Button20. It also sets mainMenuNum to 1, and
    ''' its reset list leaves out Button20 instead.
    ''' </summary>
    Private Sub button20_Click(sender As System.Object, e As System.EventArgs) Handles Button20.Click
        Button20.Top += 1
        Pause(0.04)
        Button20.Top -= 1

        MainSubMenu = Button20.Text
        mainMenuNum = 1
        If Button20.Visible = True Then ClickSubMenuButton20()
        If Button24.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton24()
        If Button18.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton18()
        If Button17.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton17()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same selection steps for Button18. It sets mainMenuNum to 1 and clears a highlight on any
    ''' slot except Button18.
    ''' </summary>
    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        Button18.Top += 1
        Pause(0.04)
        Button18.Top -= 1

        MainSubMenu = Button18.Text
        mainMenuNum = 1
        If Button18.Visible = True Then ClickSubMenuButton18()
        If Button24.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton24()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button17.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton17()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same selection steps for Button19. It sets mainMenuNum to 1 and skips Button19 when clearing
    ''' highlights.
    ''' </summary>
    Private Sub button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click
        Button19.Top += 1
        Pause(0.04)
        Button19.Top -= 1

        MainSubMenu = Button19.Text
        mainMenuNum = 1
        If Button19.Visible = True Then ClickSubMenuButton19()
        If Button24.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton24()
        If Button18.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton18()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button17.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton17()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same selection steps for Button21. It sets mainMenuNum to 1 and skips Button21 when clearing
    ''' highlights.
    ''' </summary>
    Private Sub button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click
        Button21.Top += 1
        Pause(0.04)
        Button21.Top -= 1

        MainSubMenu = Button21.Text
        mainMenuNum = 1
        If Button21.Visible = True Then ClickSubMenuButton21()
        If Button24.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton24()
        If Button18.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton18()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button17.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton17()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same selection steps for Button22. It sets mainMenuNum to 1 and skips Button22 when clearing
    ''' highlights.
    ''' </summary>
    Private Sub button22_Click(sender As System.Object, e As System.EventArgs) Handles Button22.Click
        Button22.Top += 1
        Pause(0.04)
        Button22.Top -= 1

        MainSubMenu = Button22.Text
        mainMenuNum = 1
        If Button22.Visible = True Then ClickSubMenuButton22()
        If Button24.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton24()
        If Button18.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton18()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button17.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton17()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same selection steps for Button24, the eighth and last slot. It sets mainMenuNum to 1 and
    ''' skips Button24 when clearing highlights.
    ''' </summary>
    Private Sub button24_Click(sender As System.Object, e As System.EventArgs) Handles Button24.Click
        Button24.Top += 1
        Pause(0.04)
        Button24.Top -= 1

        MainSubMenu = Button24.Text
        mainMenuNum = 1
        If Button24.Visible = True Then ClickSubMenuButton24()
        If Button17.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton17()
        If Button18.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton18()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button23.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton23()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same selection steps for Button23. It sets mainMenuNum to 1 and skips Button23 when clearing
    ''' highlights.
    ''' </summary>
    Private Sub button23_Click(sender As System.Object, e As System.EventArgs) Handles Button23.Click
        Button23.Top += 1
        Pause(0.04)
        Button23.Top -= 1

        MainSubMenu = Button23.Text
        mainMenuNum = 1
        If Button23.Visible = True Then ClickSubMenuButton23()
        If Button24.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton24()
        If Button18.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton18()
        If Button20.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton20()
        If Button19.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton19()
        If Button21.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton21()
        If Button22.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton22()
        If Button17.ForeColor = Color.WhiteSmoke Then ShowSubMenuButton17()
        RefreshQuickButtons()

    End Sub

#End Region

#Region "فرم"

    ''' <summary>
    ''' Centers the form and then builds the sub-menu strip, so the first entry is already selected
    ''' when the form is first drawn.
    ''' </summary>
    Private Sub Form37_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Rebuilds the eight sub-menu slots from the table. It reads rows in order, fills the slots
    ''' one after another through AddQuickSubMenuButton, and then either selects the first slot or
    ''' hides the whole quick-button strip when no entry exists. It is Public, so it can be called
    ''' again on an open form.
    ''' </summary>
    Public Sub RefreshSubMenuButtons()
        ' Every slot must be hidden before filling starts, because AddQuickSubMenuButton puts each
        ' name in the first hidden slot. Without this reset, a second call would add names after
        ' the old ones, or find every slot full and stop at once.
        HideSubMenuButton17()
        HideSubMenuButton18()
        HideSubMenuButton19()
        HideSubMenuButton20()
        HideSubMenuButton21()
        HideSubMenuButton22()
        HideSubMenuButton23()
        HideSubMenuButton24()

        ' Button16 and Button15 stay hidden unless at least one entry is placed below.
        Button16.Visible = False
        Button15.Visible = False

        OpenQuickSubMenuButtons()

        ' ButtonAdded becomes True as soon as any row that is not "none" has been passed to
        ' AddQuickSubMenuButton.
        Dim ButtonAdded As Boolean, csql As SQLiteCommand, rdr As SQLiteDataReader
        ButtonAdded = False
        Dim conn As New SQLiteConnection(SQLConnectionString)
        ' Rows come sorted by ButtonOrder, and ButtonName breaks ties. For example, rows (2,"A"),
        ' (1,"C") and (1,"B") fill the slots as B, C, A.
        csql = New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder,ButtonName", conn)
        conn.Open()
        rdr = csql.ExecuteReader
        ' Reads until the rows run out or until AddQuickSubMenuButton reports that no further slot
        ' can be filled.
        Do While rdr.Read
            ' The name is trimmed and lower-cased before the comparison, so "None" and " NONE "
            ' are skipped as well. Such rows use no slot and leave ButtonAdded unchanged.
            If Not Trim(LCase(rdr("ButtonName").ToString)) = "none" Then
                ' The name passed on is trimmed but keeps its case. A True result means the eighth
                ' slot has just been filled, or every slot was already taken, so the loop ends.
                ' With ten usable rows, rows nine and ten are never read.
                If AddQuickSubMenuButton(Trim(rdr("ButtonName").ToString)) Then
                    ButtonAdded = True
                    Exit Do
                Else
                    ' A False result means the name went into one of the first seven slots, which
                    ' still counts as added.
                    ButtonAdded = True
                End If
            End If
        Loop
        ' The reader is closed before the connection it reads from.
        rdr.Close()
        conn.Close()

        ' ButtonAdded can only be True after AddQuickSubMenuButton has run, and its first call
        ' always fills Button17 because every slot was hidden above. That makes Button17 safe to
        ' select here.
        If ButtonAdded Then
            Button16.Visible = True
            Button15.Visible = True
            ' Calls the click handler directly, so the first entry is highlighted and the quick
            ' buttons are refreshed with the same code a user click runs.
            button17_Click(Button17, New System.EventArgs)
        Else
            ' With no usable rows, quick buttons 1 through 17 are hidden, along with ImgCom72 and
            ' ImgCom73.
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
            ImgCom72.Visible = False
            ImgCom73.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Writes ButtonName into the first hidden slot, checked in the order Button17, 18, 19, 20, 21,
    ''' 22, 23, 24, and shows the slot with its four frame PictureBoxes. It returns True only when
    ''' Button24 has just been filled or no hidden slot was left. The caller treats True as the
    ''' signal to stop reading rows.
    ''' </summary>
    Private Function AddQuickSubMenuButton(ByVal ButtonName As String) As Boolean

        AddQuickSubMenuButton = False

        ' Whether a slot is free depends only on Visible, so callers must hide every slot first;
        ' RefreshSubMenuButtons does this.
        If Not Button17.Visible = True Then
            Button17.Text = ButtonName
            Button17.Visible = True

            ' Each slot has four frame PictureBoxes. Button17 uses 31–34, and each later slot
            ' moves up by four, so Button(16+j) uses 31+4(j−1) through 34+4(j−1). For example,
            ' Button24 (j=8) uses 59–62.
            PictureBox31.Visible = True
            PictureBox32.Visible = True
            PictureBox33.Visible = True
            PictureBox34.Visible = True
        ElseIf Not Button18.Visible = True Then
            Button18.Text = ButtonName
            Button18.Visible = True

            PictureBox35.Visible = True
            PictureBox36.Visible = True
            PictureBox37.Visible = True
            PictureBox38.Visible = True
        ElseIf Not Button19.Visible = True Then
            Button19.Text = ButtonName
            Button19.Visible = True

            PictureBox39.Visible = True
            PictureBox40.Visible = True
            PictureBox41.Visible = True
            PictureBox42.Visible = True
        ElseIf Not Button20.Visible = True Then
            Button20.Text = ButtonName
            Button20.Visible = True

            PictureBox43.Visible = True
            PictureBox44.Visible = True
            PictureBox45.Visible = True
            PictureBox46.Visible = True
        ElseIf Not Button21.Visible = True Then
            Button21.Text = ButtonName
            Button21.Visible = True

            PictureBox47.Visible = True
            PictureBox48.Visible = True
            PictureBox49.Visible = True
            PictureBox50.Visible = True
        ElseIf Not Button22.Visible = True Then
            Button22.Text = ButtonName
            Button22.Visible = True

            PictureBox51.Visible = True
            PictureBox52.Visible = True
            PictureBox53.Visible = True
            PictureBox54.Visible = True
        ElseIf Not Button23.Visible = True Then
            Button23.Text = ButtonName
            Button23.Visible = True

            PictureBox55.Visible = True
            PictureBox56.Visible = True
            PictureBox57.Visible = True
            PictureBox58.Visible = True
        ElseIf Not Button24.Visible = True Then
            Button24.Text = ButtonName
            Button24.Visible = True

            PictureBox59.Visible = True
            PictureBox60.Visible = True
            PictureBox61.Visible = True
            PictureBox62.Visible = True
            ' Filling the eighth slot returns True, so the caller stops even when more rows
            ' remain.
            AddQuickSubMenuButton = True
        Else
            ' This branch runs only when all eight slots are already visible; the name is dropped
            ' and True is returned.
            AddQuickSubMenuButton = True
        End If

    End Function

#End Region

#Region "نمایش دکمه های نوار کوچک"

    ''' <summary>
    ''' Returns Button24 from its highlighted look to the normal look: White text and the
    ''' PictureBox1 image. It also sets Visible to True.
    ''' </summary>
    Private Sub ShowSubMenuButton24()
        Button24.Visible = True
        Button24.ForeColor = Color.White
        Button24.BackgroundImage = PictureBox1.Image
    End Sub

    ''' <summary>
    ''' Undoes ClickSubMenuButton18 by restoring White text and the PictureBox1 image, and shows the
    ''' slot together with its frame PictureBoxes 35–38. The remaining ShowSubMenuButtonN methods do
    ''' the same for their own slot and frames.
    ''' </summary>
    Private Sub ShowSubMenuButton18()
        Button18.Visible = True
        Button18.ForeColor = Color.White
        Button18.BackgroundImage = PictureBox1.Image
        PictureBox35.Visible = True
        PictureBox36.Visible = True
        PictureBox37.Visible = True
        PictureBox38.Visible = True
    End Sub

    Private Sub ShowSubMenuButton17()
        Button17.Visible = True
        Button17.ForeColor = Color.White
        Button17.BackgroundImage = PictureBox1.Image
        PictureBox31.Visible = True
        PictureBox32.Visible = True
        PictureBox33.Visible = True
        PictureBox34.Visible = True
    End Sub

    Private Sub ShowSubMenuButton20()
        Button20.Visible = True
        Button20.ForeColor = Color.White
        Button20.BackgroundImage = PictureBox1.Image
        PictureBox43.Visible = True
        PictureBox44.Visible = True
        PictureBox45.Visible = True
        PictureBox46.Visible = True
    End Sub

    Private Sub ShowSubMenuButton19()
        Button19.Visible = True
        Button19.ForeColor = Color.White
        Button19.BackgroundImage = PictureBox1.Image
        PictureBox39.Visible = True
        PictureBox40.Visible = True
        PictureBox41.Visible = True
        PictureBox42.Visible = True
    End Sub

    Private Sub ShowSubMenuButton21()
        Button21.Visible = True
        Button21.ForeColor = Color.White
        Button21.BackgroundImage = PictureBox1.Image
        PictureBox47.Visible = True
        PictureBox48.Visible = True
        PictureBox49.Visible = True
        PictureBox50.Visible = True
    End Sub

    Private Sub ShowSubMenuButton22()
        Button22.Visible = True
        Button22.ForeColor = Color.White
        Button22.BackgroundImage = PictureBox1.Image
        PictureBox51.Visible = True
        PictureBox52.Visible = True
        PictureBox53.Visible = True
        PictureBox54.Visible = True
    End Sub

    Private Sub ShowSubMenuButton23()
        Button23.Visible = True
        Button23.ForeColor = Color.White
        Button23.BackgroundImage = PictureBox1.Image
        PictureBox55.Visible = True
        PictureBox56.Visible = True
        PictureBox57.Visible = True
        PictureBox58.Visible = True
    End Sub

#End Region

#Region "مخفی کردن دکمه های نوار کوچک"

    ''' <summary>
    ''' Returns the slot to the unselected look, hides it, and hides its frames (59–62). It runs at
    ''' the start of every rebuild, so it also clears any previous highlight.
    ''' </summary>
    Private Sub HideSubMenuButton24()
        ' Setting White here keeps the click handlers' WhiteSmoke test from ever matching a hidden
        ' slot.
        Button24.ForeColor = Color.White
        Button24.BackgroundImage = PictureBox1.Image
        Button24.Visible = False
        ' "none" is the caption of an empty slot, the same value the loader skips in the table.
        Button24.Text = "none"
        PictureBox59.Visible = False
        PictureBox60.Visible = False
        PictureBox61.Visible = False
        PictureBox62.Visible = False
    End Sub

    ''' <summary>
    ''' Hides slot Button18 and its frames 35–38, and resets it to White with "none" as its caption.
    ''' The other HideSubMenuButtonN methods are the same apart from the slot and its frames.
    ''' </summary>
    Private Sub HideSubMenuButton18()
        Button18.ForeColor = Color.White
        Button18.BackgroundImage = PictureBox1.Image
        Button18.Visible = False
        Button18.Text = "none"
        PictureBox35.Visible = False
        PictureBox36.Visible = False
        PictureBox37.Visible = False
        PictureBox38.Visible = False
    End Sub

    Private Sub HideSubMenuButton17()
        Button17.ForeColor = Color.White
        Button17.BackgroundImage = PictureBox1.Image
        Button17.Visible = False
        Button17.Text = "none"
        PictureBox31.Visible = False
        PictureBox32.Visible = False
        PictureBox33.Visible = False
        PictureBox34.Visible = False
    End Sub

    Private Sub HideSubMenuButton20()
        Button20.ForeColor = Color.White
        Button20.BackgroundImage = PictureBox1.Image
        Button20.Visible = False
        Button20.Text = "none"
        PictureBox43.Visible = False
        PictureBox44.Visible = False
        PictureBox45.Visible = False
        PictureBox46.Visible = False
    End Sub

    Private Sub HideSubMenuButton19()
        Button19.ForeColor = Color.White
        Button19.BackgroundImage = PictureBox1.Image
        Button19.Visible = False
        Button19.Text = "none"
        PictureBox39.Visible = False
        PictureBox40.Visible = False
        PictureBox41.Visible = False
        PictureBox42.Visible = False
    End Sub

    Private Sub HideSubMenuButton21()
        Button21.ForeColor = Color.White
        Button21.BackgroundImage = PictureBox1.Image
        Button21.Visible = False
        Button21.Text = "none"
        PictureBox47.Visible = False
        PictureBox48.Visible = False
        PictureBox49.Visible = False
        PictureBox50.Visible = False
    End Sub

    Private Sub HideSubMenuButton22()
        Button22.ForeColor = Color.White
        Button22.BackgroundImage = PictureBox1.Image
        Button22.Visible = False
        Button22.Text = "none"
        PictureBox51.Visible = False
        PictureBox52.Visible = False
        PictureBox53.Visible = False
        PictureBox54.Visible = False
    End Sub

    Private Sub HideSubMenuButton23()
        Button23.ForeColor = Color.White
        Button23.BackgroundImage = PictureBox1.Image
        Button23.Visible = False
        Button23.Text = "none"
        PictureBox55.Visible = False
        PictureBox56.Visible = False
        PictureBox57.Visible = False
        PictureBox58.Visible = False
    End Sub

#End Region

#Region "کلیک روی دکمه های نوار کوچک"

    ''' <summary>
    ''' Puts Button17 in the highlighted state: WhiteSmoke text, the PictureBox2 image, and its
    ''' caption copied into MainSubMenu. The click handlers find the selected slot by its WhiteSmoke
    ''' ForeColor, so the highlight colour and that test must change together.
    ''' </summary>
    Private Sub ClickSubMenuButton17()
        Button17.Visible = True
        Button17.ForeColor = Color.WhiteSmoke
        Button17.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button17.Text
    End Sub

    Private Sub ClickSubMenuButton24()
        Button24.Visible = True
        Button24.ForeColor = Color.WhiteSmoke
        Button24.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button24.Text
    End Sub

    Private Sub ClickSubMenuButton18()
        Button18.Visible = True
        Button18.ForeColor = Color.WhiteSmoke
        Button18.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button18.Text
    End Sub

    Private Sub ClickSubMenuButton20()
        Button20.Visible = True
        Button20.ForeColor = Color.WhiteSmoke
        Button20.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button20.Text
    End Sub

    Private Sub ClickSubMenuButton19()
        Button19.Visible = True
        Button19.ForeColor = Color.WhiteSmoke
        Button19.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button19.Text
    End Sub

    Private Sub ClickSubMenuButton21()
        Button21.Visible = True
        Button21.ForeColor = Color.WhiteSmoke
        Button21.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button21.Text
    End Sub

    Private Sub ClickSubMenuButton22()
        Button22.Visible = True
        Button22.ForeColor = Color.WhiteSmoke
        Button22.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button22.Text
    End Sub

    Private Sub ClickSubMenuButton23()
        Button23.Visible = True
        Button23.ForeColor = Color.WhiteSmoke
        Button23.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button23.Text
    End Sub

#End Region

#Region "نمایش دکمه های نوار افقی"

    ''' <summary>
    ''' Shows quick button 1: ImgCom1, LblCom1, PicCom1 and frames 3–6. ClkImgCom1 is hidden, so
    ''' only one image of the ImgCom1/ClkImgCom1 pair is visible.
    ''' </summary>
    Private Sub ShowQuickButton1()
        ImgCom1.Visible = True
        ClkImgCom1.Visible = False
        LblCom1.Visible = True
        PicCom1.Visible = True
        ' For quick buttons 1–7 the frames are numbered upward: button k uses PictureBox(4k−1)
        ' through PictureBox(4k+2). For example, k=7 gives 27–30.
        PictureBox3.Visible = True
        PictureBox4.Visible = True
        PictureBox5.Visible = True
        PictureBox6.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 2, with frames 7–10.
    ''' </summary>
    Private Sub ShowQuickButton2()
        ImgCom2.Visible = True
        ClkImgCom2.Visible = False
        LblCom2.Visible = True
        PicCom2.Visible = True
        PictureBox7.Visible = True
        PictureBox8.Visible = True
        PictureBox9.Visible = True
        PictureBox10.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 3, with frames 11–14.
    ''' </summary>
    Private Sub ShowQuickButton3()
        ImgCom3.Visible = True
        ClkImgCom3.Visible = False
        LblCom3.Visible = True
        PicCom3.Visible = True
        PictureBox11.Visible = True
        PictureBox12.Visible = True
        PictureBox13.Visible = True
        PictureBox14.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 4, with frames 15–18.
    ''' </summary>
    Private Sub ShowQuickButton4()
        ImgCom4.Visible = True
        ClkImgCom4.Visible = False
        LblCom4.Visible = True
        PicCom4.Visible = True
        PictureBox15.Visible = True
        PictureBox16.Visible = True
        PictureBox17.Visible = True
        PictureBox18.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 5, with frames 19–22.
    ''' </summary>
    Private Sub ShowQuickButton5()
        ImgCom5.Visible = True
        ClkImgCom5.Visible = False
        LblCom5.Visible = True
        PicCom5.Visible = True
        PictureBox19.Visible = True
        PictureBox20.Visible = True
        PictureBox21.Visible = True
        PictureBox22.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 6, with frames 23–26.
    ''' </summary>
    Private Sub ShowQuickButton6()
        ImgCom6.Visible = True
        ClkImgCom6.Visible = False
        LblCom6.Visible = True
        PicCom6.Visible = True
        PictureBox23.Visible = True
        PictureBox24.Visible = True
        PictureBox25.Visible = True
        PictureBox26.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 7, with frames 27–30.
    ''' </summary>
    Private Sub ShowQuickButton7()
        ImgCom7.Visible = True
        ClkImgCom7.Visible = False
        LblCom7.Visible = True
        PicCom7.Visible = True
        PictureBox27.Visible = True
        PictureBox28.Visible = True
        PictureBox29.Visible = True
        PictureBox30.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 8, but from here on the frame numbers count down.
    ''' </summary>
    Private Sub ShowQuickButton8()
        ImgCom8.Visible = True
        ClkImgCom8.Visible = False
        LblCom8.Visible = True
        PicCom8.Visible = True
        ' For k from 8 upward, button k uses PictureBox(91−4(k−8)) through PictureBox(94−4(k−8)).
        ' For example, k=9 gives 87–90 and k=14 gives 67–70.
        PictureBox91.Visible = True
        PictureBox92.Visible = True
        PictureBox93.Visible = True
        PictureBox94.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 9, with frames 87–90.
    ''' </summary>
    Private Sub ShowQuickButton9()
        ImgCom9.Visible = True
        ClkImgCom9.Visible = False
        LblCom9.Visible = True
        PicCom9.Visible = True
        PictureBox87.Visible = True
        PictureBox88.Visible = True
        PictureBox89.Visible = True
        PictureBox90.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 10, with frames 83–86.
    ''' </summary>
    Private Sub ShowQuickButton10()
        ImgCom10.Visible = True
        ClkImgCom10.Visible = False
        LblCom10.Visible = True
        PicCom10.Visible = True
        PictureBox83.Visible = True
        PictureBox84.Visible = True
        PictureBox85.Visible = True
        PictureBox86.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 11, with frames 79–82.
    ''' </summary>
    Private Sub ShowQuickButton11()
        ImgCom11.Visible = True
        ClkImgCom11.Visible = False
        LblCom11.Visible = True
        PicCom11.Visible = True
        PictureBox79.Visible = True
        PictureBox80.Visible = True
        PictureBox81.Visible = True
        PictureBox82.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 12, with frames 75–78.
    ''' </summary>
    Private Sub ShowQuickButton12()
        ImgCom12.Visible = True
        ClkImgCom12.Visible = False
        LblCom12.Visible = True
        PicCom12.Visible = True
        PictureBox75.Visible = True
        PictureBox76.Visible = True
        PictureBox77.Visible = True
        PictureBox78.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 13, with frames 71–74.
    ''' </summary>
    Private Sub ShowQuickButton13()
        ImgCom13.Visible = True
        ClkImgCom13.Visible = False
        LblCom13.Visible = True
        PicCom13.Visible = True
        PictureBox71.Visible = True
        PictureBox72.Visible = True
        PictureBox73.Visible = True
        PictureBox74.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps for quick button 14, with frames 67–70, the lowest group reached by the downward
    ''' numbering.
    ''' </summary>
    Private Sub ShowQuickButton14()
        ImgCom14.Visible = True
        ClkImgCom14.Visible = False
        LblCom14.Visible = True
        PicCom14.Visible = True
        PictureBox67.Visible = True
        PictureBox68.Visible = True
        PictureBox69.Visible = True
        PictureBox70.Visible = True
    End Sub

#End Region

End Class
