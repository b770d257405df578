Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SQLite
''' <summary>
''' Lets staff pick an existing order name from a list or type a new one, then hands that name to
''' Form53 and closes. On load the list is filled with the distinct tablename values returned by the
''' query that follows OpenTableGrid, and picking a list entry copies it into Text1. Every way out
''' reads Text1. Button3 opens the name as typed. Button4 first refuses a name equal to any t1–t54
''' or b1–b13 column of the first row read after OpenFloor. Enter opens the name with no check, and
''' Button17 returns to Form51 instead.
''' </summary>
Friend Class Form39
    Inherits System.Windows.Forms.Form
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim pres As Single
        ' Shifting the button down one pixel, calling Pause, then shifting it back gives a pressed
        ' look; the other two button handlers repeat the same pattern.
        Button3.Top = Button3.Top + 1
        pres = 0.04
        Pause(pres)
        Button3.Top = Button3.Top - 1
        ' Blank or all-space input does nothing. The name is written into Text3 untrimmed, and
        ' before Form53's Button4_Click runs, so that handler can see it; tn is not set on this
        ' path.
        If Trim(Text1.Text) <> "" Then
            ' Form53 here is the VB default instance, so each use reuses the same window while it
            ' stays open rather than creating a new one.
            Dim frm As Form53 = Form53
            frm.Show()
            frm.Activate()
            frm.Text3.Text = Text1.Text
            frm.Button4_Click(Nothing, New System.EventArgs())
            Me.Close()
        End If
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim conflict As Boolean
        Dim pres As Single
        Button4.Top = Button4.Top + 1
        pres = 0.04
        Pause(pres)
        Button4.Top = Button4.Top - 1
        ' Only a nonblank name is checked. Because the trimmed input is never empty, an empty or
        ' null column, which ToString turns into an empty string, can never raise a conflict.
        If Trim(Text1.Text) <> "" Then
            ' OpenFloor runs before the query built from SqlCommandString and SQLConnectionString.
            ' The row read must expose columns t1 to t54 and b1 to b13, or Item throws.
            OpenFloor()
            Dim cn As SQLiteConnection
            Dim dr As SQLiteDataReader
            Dim cmd As SQLiteCommand
            cn = New SQLiteConnection(SQLConnectionString)
            cmd = New SQLiteCommand(SqlCommandString, cn)
            cn.Open()
            dr = cmd.ExecuteReader()
            conflict = False
            ' Each comparison trims and upper-cases both sides, so typing " bar1 " matches a
            ' stored "BAR1". Later matches only set conflict again and never clear it.
            Do While dr.Read()
                If UCase(Trim(dr.Item("t1").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t2").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t3").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t4").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t5").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t6").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t7").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t8").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t9").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t10").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t11").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t12").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t13").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t14").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t15").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t16").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t17").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t18").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t19").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t20").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t21").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t22").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t23").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t24").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t25").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t26").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t27").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t28").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t29").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t30").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t31").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t32").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t33").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t34").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t35").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t36").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t37").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t38").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t39").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t40").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t41").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t42").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t43").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t44").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t45").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t46").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t47").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t48").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t49").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t50").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t51").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t52").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t53").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("t54").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b1").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b2").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b3").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b4").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b5").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b6").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b7").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b8").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b9").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b10").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b11").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b12").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                If UCase(Trim(dr.Item("b13").ToString())) = UCase(Trim(Text1.Text)) Then conflict = True
                ' Exit Do ends the loop after the first row, so only that row's names are
                ' compared; with no rows at all conflict stays False and the name is accepted.
                Exit Do
            Loop
            dr.Close()
            cn.Close()
            ' On success the name reaches Form53 through tn, and Text3 gets the trimmed value only
            ' after Form53's Button4_Click has run, the reverse of Button3's order.
            If Not conflict Then
                Dim frm As Form53 = Form53
                tn = Text1.Text
                frm.Show()
                frm.Activate()
                frm.Button4_Click(Nothing, New System.EventArgs())
                frm.Text3.Text = Trim(tn)
                Me.Close()
            Else
                MsgBox("The name or designation you have used for this order is conflicting with a name of a table / bar stool!", MsgBoxStyle.Critical, "Name Conflict Error")
            End If
        End If
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Dim pres As Single
        Button17.Top = Button17.Top + 1
        pres = 0.04
        Pause(pres)
        Button17.Top = Button17.Top - 1
        ' This form closes first, then Form51's default instance is shown and brought to the
        ' front.
        Me.Close()
        Form51.Show()
        Form51.Activate()
    End Sub
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        Dim i As Short
        ' Every item is scanned and each selected one is copied into Text1, so if several were
        ' selected the last one would win.
        For i = 0 To List1.Items.Count - 1
            If List1.GetSelected(i) Then
                Text1.Text = VB6.GetItemString(List1, i)
            End If
        Next
    End Sub
    Private Sub Form39_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        Dim n As Short
        Dim wc As Boolean
        wc = True
        ' The list is cleared, and OpenTableGrid runs before the query reads SqlCommandString,
        ' whose rows must carry a tablename column.
        List1.Items.Clear()
        OpenTableGrid()
        Dim cn As SQLiteConnection
        Dim dr As SQLiteDataReader
        Dim cmd As SQLiteCommand
        cn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        dr = cmd.ExecuteReader()
        ' BeginUpdate paired with EndUpdate below keeps the list from redrawing after every Add.
        List1.BeginUpdate()
        ' A tablename is added only if no list item already equals it exactly; unlike Button4's
        ' check, this comparison is case- and space-sensitive. Rows 5, Bar, 5, bar give the list
        ' 5, Bar, bar.
        Do While dr.Read() = True
            ' wc must be reset per row, or one duplicate would block every later name.
            wc = True
            If List1.Items.Count > 0 Then
                For n = 0 To List1.Items.Count - 1
                    If dr.Item("tablename").ToString() = VB6.GetItemString(List1, n) Then
                        wc = False
                        ' Setting n to Count pushes it past the loop's end, so the scan stops at
                        ' the first match.
                        n = List1.Items.Count
                    End If
                Next
                If wc = True Then
                    List1.Items.Add((dr.Item("tablename").ToString()))
                End If
            Else
                List1.Items.Add((dr.Item("tablename").ToString()))
            End If
        Loop
        List1.EndUpdate()
        dr.Close()
        cn.Close()
    End Sub
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter with a nonblank name opens Form53 with the name only in tn. Neither the table and
        ' bar-stool conflict check nor the Text3 assignment done by the buttons happens here.
        If KeyAscii = 13 And Trim(Text1.Text) <> "" Then
            Dim frm As Form53 = Form53
            tn = Text1.Text
            frm.Show()
            frm.Activate()
            frm.Button4_Click(Nothing, New System.EventArgs())
            Me.Close()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
