Imports System.Data.SQLite

Partial Friend Class CouponRules
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Coupon Rules: the conditions the sale screen checks before it takes a coupon (Form1's
    ''' GetCouponRestrictions and CheckCouponRestrictions). Each rule is a row of CouponClass,
    ''' CouponDate, CouponDay, CouponItem or CouponTime whose cpncode holds the coupon's name
    ''' upper-case. Rules of one kind are alternatives (any one class, date range, day, item or time
    ''' range will do); every kind that has rules must be met.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub CouponRules_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        Combo2.Items.AddRange(New String() {"Class", "Date", "Day", "Item", "Time"})
        Combo2.SelectedIndex = 0

        Call OpenCoupons()
        FillList(Combo1, "SELECT cpnname FROM " & TableString & " ORDER BY cpnname")
        If Combo1.Items.Count > 0 Then Combo1.SelectedIndex = 0
    End Sub

    Private Sub Combo1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo1.SelectedIndexChanged
        RefreshRules()
    End Sub

    Private Sub Combo2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo2.SelectedIndexChanged
        Select Case Combo2.Text
            Case "Class" : Label3.Text = "A class of items, one of which must be on the sale, e.g. DRINKS"
            Case "Date" : Label3.Text = "From-to dates the coupon is good, e.g. " & DateSerial(Year(Today), 1, 1).ToShortDateString & "-" & DateSerial(Year(Today), 12, 31).ToShortDateString
            Case "Day" : Label3.Text = "A day of the week the coupon is good, e.g. Monday"
            Case "Item" : Label3.Text = "The ID of an item that must be on the sale"
            Case "Time" : Label3.Text = "From-to times of the day the coupon is good, e.g. 11:00 AM-2:00 PM"
        End Select
    End Sub

    ''' <summary>
    ''' Sets TableString (through the Open sub of the kind) and returns the kind's value column.
    ''' </summary>
    Private Function OpenRule(ByVal kind As String) As String
        Select Case kind
            Case "Class" : Call OpenCouponClass() : Return "Class"
            Case "Date" : Call OpenCouponDate() : Return "CpnDate"
            Case "Day" : Call OpenCouponDay() : Return "CpnDay"
            Case "Item" : Call OpenCouponItem() : Return "Item"
            Case Else : Call OpenCouponTime() : Return "cpntime"
        End Select
    End Function

    Private Sub RefreshRules()
        Dim sql As String = ""
        For Each kind As String In New String() {"Class", "Date", "Day", "Item", "Time"}
            Dim col As String = OpenRule(kind)
            If sql <> "" Then sql = sql & " UNION ALL "
            ' CAST keeps DataTable.Load from taking rowid, which repeats across the five tables, as a key.
            sql = sql & "SELECT '" & kind & "' AS RuleKind, " & col & " AS Rule, CAST(rowid AS integer) AS RowKey FROM " & TableString & " WHERE upper(cpncode) = @cpncode"
        Next
        Dim cmd As New SQLiteCommand(sql)
        cmd.Parameters.AddWithValue("@cpncode", UCase(Trim(Combo1.Text)))
        FillGrid(cmd, BindingSource1, DataGridView1)
        DataGridView1.Columns.Item("RowKey").Visible = False
        DataGridView1.Columns.Item("RuleKind").HeaderText = "Kind"
        DataGridView1.Columns.Item("Rule").Width = 300
    End Sub

    ''' <summary>
    ''' Adds the rule of the kind in Combo2 with the value of Text1 to the coupon in Combo1. Dates
    ''' and times must be two valid values joined by "-", and a day a weekday name, as the sale
    ''' screen reads them.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        Dim rule As String = Trim(Text1.Text)
        If Trim(Combo1.Text) = "" Then
            MsgBox("Select the coupon first!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        Select Case Combo2.Text
            Case "Date", "Time"
                Dim parts As String() = rule.Split("-")
                If UBound(parts) <> 1 OrElse Not (IsDate(Trim(parts(0))) And IsDate(Trim(parts(1)))) Then
                    MsgBox(Label3.Text, MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
                rule = Trim(parts(0)) & "-" & Trim(parts(1))
            Case "Day"
                Dim found As String = ""
                For Each dayname As String In Globalization.CultureInfo.CurrentCulture.DateTimeFormat.DayNames
                    If Len(rule) >= 3 AndAlso UCase(Strings.Left(dayname, 3)) = UCase(Strings.Left(rule, 3)) Then found = dayname
                Next
                If found = "" Then
                    MsgBox(Label3.Text, MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
                rule = found
            Case Else
                If rule = "" Then
                    MsgBox(Label3.Text, MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
                rule = UCase(rule)
        End Select

        Dim col As String = OpenRule(Combo2.Text)
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("INSERT INTO " & TableString & " (cpncode, " & col & ") VALUES (@cpncode, @rule)", cn)
        cmd.Parameters.AddWithValue("@cpncode", UCase(Trim(Combo1.Text)))
        cmd.Parameters.AddWithValue("@rule", rule)
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
        Text1.Text = ""
        RefreshRules()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Top = Button2.Top + 1
        Call Pause(0.04)
        Button2.Top = Button2.Top - 1
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("Select a rule from the table to delete!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        Call OpenRule(DataGridView1.CurrentRow.Cells("RuleKind").Value.ToString)
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("DELETE FROM " & TableString & " WHERE rowid = @rowid", cn)
        cmd.Parameters.AddWithValue("@rowid", DataGridView1.CurrentRow.Cells("RowKey").Value)
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
        RefreshRules()
    End Sub
End Class
