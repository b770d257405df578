Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SQLite

Partial Friend Class Form53
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' ClkImgCom1 replaces ImgCom1 for Pause(0.04) to show a press. AutoComplete is cleared before
    ''' the synthetic Enter (Keys.Return), so Text1_KeyPress runs with it off. It is set back to
    ''' True only when AutoCompleteSetting is True; otherwise it stays False after the click.
    ''' </summary>
    Private Sub ImgCom1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom1.Click
        ImgCom1.Visible = False
        ClkImgCom1.Visible = True
        Call Pause(0.04)
        ImgCom1.Visible = True
        ClkImgCom1.Visible = False
        AutoComplete = False
        Text1.Text = LblCom1.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Same press, enter and restore sequence as ImgCom1_Click, using ClkImgCom10 and LblCom10.
    ''' </summary>
    Private Sub ImgCom10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom10.Click
        ImgCom10.Visible = False
        ClkImgCom10.Visible = True
        Call Pause(0.04)
        ImgCom10.Visible = True
        ClkImgCom10.Visible = False
        AutoComplete = False
        Text1.Text = LblCom10.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as ImgCom1_Click, using ClkImgCom11 and LblCom11.
    ''' </summary>
    Private Sub ImgCom11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom11.Click
        ImgCom11.Visible = False
        ClkImgCom11.Visible = True
        Call Pause(0.04)
        ImgCom11.Visible = True
        ClkImgCom11.Visible = False
        AutoComplete = False
        Text1.Text = LblCom11.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as ImgCom1_Click, using ClkImgCom12 and LblCom12.
    ''' </summary>
    Private Sub ImgCom12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom12.Click
        ImgCom12.Visible = False
        ClkImgCom12.Visible = True
        Call Pause(0.04)
        ImgCom12.Visible = True
        ClkImgCom12.Visible = False
        AutoComplete = False
        Text1.Text = LblCom12.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as ImgCom1_Click, using ClkImgCom13 and LblCom13.
    ''' </summary>
    Private Sub ImgCom13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom13.Click
        ImgCom13.Visible = False
        ClkImgCom13.Visible = True
        Call Pause(0.04)
        ImgCom13.Visible = True
        ClkImgCom13.Visible = False
        AutoComplete = False
        Text1.Text = LblCom13.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as ImgCom1_Click, using ClkImgCom14 and LblCom14.
    ''' </summary>
    Private Sub ImgCom14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom14.Click
        ImgCom14.Visible = False
        ClkImgCom14.Visible = True
        Call Pause(0.04)
        ImgCom14.Visible = True
        ClkImgCom14.Visible = False
        AutoComplete = False
        Text1.Text = LblCom14.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Pages backward in two passes over the same query. The first pass finds the row whose name
    ''' matches Button17's caption at a position above 8 and sets startX to eight positions earlier.
    ''' The second pass adds rows from startX on. For example, if Button17 shows row 17, startX is 9
    ''' and the rows from 9 onward are added.
    ''' </summary>
    Private Sub button15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button15.Click
        Dim added As Boolean
        Dim ButtonsHidden As Boolean
        ' The button drops one pixel for Pause(0.04) to look pressed, then returns.
        Button15.Top = Button15.Top + 1
        Call Pause(0.04)
        Button15.Top = Button15.Top - 1
        OpenQuickSubMenuButtons()
        Dim SQLconnection As New SQLiteConnection(SQLConnectionString)
        ' Button16 uses the same ordering, so both handlers agree on row positions. TableString is
        ' joined directly into the SQL text.
        Dim SQLcommand As New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder,ButtonName", SQLconnection)
        Dim SQLreader As SQLiteDataReader = Nothing
        Dim index, startX As Integer
        Dim FoundStart As Boolean
        Try
        SQLconnection.Open()
        SQLreader = SQLcommand.ExecuteReader()
        While SQLreader.Read()
            If Not Trim(LCase(SQLreader("ButtonName").ToString)) = "none" Then index = index + 1
            ' Both sides are trimmed before comparing. A match at position 8 or lower leaves
            ' FoundStart False, so on the first page nothing is hidden or redrawn.
            If Trim(Button17.Text) = Trim(SQLreader("ButtonName").ToString) And index > 8 Then
                FoundStart = True
                startX = index - 8
                ' index is reset so that the second reader counts from 1 again, matching the
                ' positions used to compute startX.
                index = 0
                Exit While
            End If
        End While
        SQLreader.Close()
        If FoundStart Then
            ' Re-running the command restarts from the first row, because the first reader was
            ' closed mid-scan.
            SQLreader = SQLcommand.ExecuteReader()
            While SQLreader.Read()
                If Not Trim(LCase(SQLreader("ButtonName").ToString)) = "none" Then index = index + 1
                ' The buttons are hidden on the first row read, before any rows are added.
                If ButtonsHidden = False Then
                    Call HideSubMenuButton17()
                    Call HideSubMenuButton18()
                    Call HideSubMenuButton19()
                    Call HideSubMenuButton20()
                    Call HideSubMenuButton21()
                    Call HideSubMenuButton22()
                    Call HideSubMenuButton23()
                    Call HideSubMenuButton24()
                    ButtonsHidden = True
                End If
                ' A "none" row is skipped and not counted in index, so startX and
                ' index stay aligned.
                If Trim(LCase(SQLreader("ButtonName").ToString)) = "none" Then
                Else
                    If index >= startX Then
                        ' added is set whichever way AddQuickSubMenuButton answers. The loop stops
                        ' only when it returns True or the rows run out.
                        If AddQuickSubMenuButton(Trim(SQLreader("ButtonName").ToString)) = True Then
                            added = True
                            Exit While
                        Else
                            added = True
                        End If
                    End If
                End If
            End While
            SQLreader.Close()
        End If
        Finally
            If SQLreader IsNot Nothing Then SQLreader.Close()
            SQLcommand.Dispose()
            SQLconnection.Close()
        End Try
        ' added is True only if at least one non-"none" row at or after startX reached
        ' AddQuickSubMenuButton.
        If added = True Then
            ShowSubMenuButtons()
            RefreshQuickButtons()
            RefreshModifiers()
        End If
    End Sub
    ''' <summary>
    ''' Pages forward in a single pass. It looks for the row matching Button24's caption at a
    ''' position divisible by 8, the last slot of a page, then adds every later non-"none" row. For
    ''' example, a match at position 16 adds rows from 17 on.
    ''' </summary>
    Private Sub button16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button16.Click
        Dim added As Boolean
        Dim ButtonsHidden As Boolean
        Button16.Top = Button16.Top + 1
        Call Pause(0.04)
        Button16.Top = Button16.Top - 1
        OpenQuickSubMenuButtons()
        Dim SQLconnection As New SQLiteConnection(SQLConnectionString)
        Dim SQLcommand As New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder,ButtonName", SQLconnection)
        Dim SQLreader As SQLiteDataReader = Nothing
        Dim index As Integer
        Dim start As Boolean
        Try
        SQLconnection.Open()
        SQLreader = SQLcommand.ExecuteReader()
        While SQLreader.Read()
            If Not Trim(LCase(SQLreader("ButtonName").ToString)) = "none" Then index = index + 1
            ' start becomes True in the Else branch, so the anchor row itself is never added. Only
            ' rows after it are added.
            If start Then
                ' The buttons are hidden only once a non-"none" row after the anchor is read. On
                ' the last page nothing follows, so the current buttons stay visible.
                If ButtonsHidden = False And Trim(LCase(SQLreader("ButtonName").ToString)) <> "none" Then
                    Call HideSubMenuButton17()
                    Call HideSubMenuButton18()
                    Call HideSubMenuButton19()
                    Call HideSubMenuButton20()
                    Call HideSubMenuButton21()
                    Call HideSubMenuButton22()
                    Call HideSubMenuButton23()
                    Call HideSubMenuButton24()
                    ButtonsHidden = True
                End If
                If Trim(LCase(SQLreader("ButtonName").ToString)) = "none" Then
                Else
                    If AddQuickSubMenuButton(Trim(SQLreader("ButtonName").ToString)) = True Then
                        added = True
                        Exit While
                    Else
                        added = True
                    End If
                End If
            Else
                ' A name match at a position not divisible by 8 is ignored, so a later duplicate
                ' name at a page boundary can still set start.
                If Trim(Button24.Text) = Trim(SQLreader("ButtonName").ToString) And index Mod 8 = 0 Then
                    start = True
                End If
            End If
        End While
        Finally
            If SQLreader IsNot Nothing Then SQLreader.Close()
            SQLcommand.Dispose()
            SQLconnection.Close()
        End Try
        ' Without any added row the refresh calls are skipped and the screen is left as it was.
        If added = True Then
            ShowSubMenuButtons()
            RefreshQuickButtons()
            RefreshModifiers()
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as ImgCom1_Click, using ClkImgCom17 and LblCom17.
    ''' </summary>
    Private Sub ImgCom17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom17.Click
        ImgCom17.Visible = False
        ClkImgCom17.Visible = True
        Call Pause(0.04)
        ImgCom17.Visible = True
        ClkImgCom17.Visible = False
        AutoComplete = False
        Text1.Text = LblCom17.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as ImgCom1_Click, using ClkImgCom18 and LblCom18. As in the other handlers,
    ''' AutoComplete stays False afterward unless AutoCompleteSetting is True.
    ''' </summary>
    Private Sub ImgCom18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom18.Click
        ImgCom18.Visible = False
        ClkImgCom18.Visible = True
        Call Pause(0.04)
        ImgCom18.Visible = True
        ClkImgCom18.Visible = False
        AutoComplete = False
        Text1.Text = LblCom18.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
End Class
