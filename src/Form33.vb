' Keeps the register of one account. Form33_Load fills Combo1 with the distinct AccountIDs in
' Accounting. Choosing an account, or pressing Button1, calls RefreshRegister, which empties
' AccountingTemp, copies the account's entries into it and recomputes the running balance. Button2
' inserts an entry into Accounting and Button3 deletes one by its IdentityColumn; both then call
' RefreshRegister, so the register always reflects Accounting. Each database step opens its own
' connection to SQLConnectionString and closes it when done.
Imports System.Data.SQLite

Partial Friend Class Form33
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accounting and customer credit: the entries of one account (Accounting rows of an AccountID,
    ''' e.g. a customer number) as a register with a running balance. The register is built in
    ''' AccountingTemp: the account's entries are copied there in date order, each keeping its
    ''' Accounting row in IdentityColumn, and the balance is worked out row by row in TempPrimaryKey
    ''' order. Entries are added to and deleted from Accounting.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form33_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        Call OpenAccounting()
        FillList(Combo1, "SELECT DISTINCT AccountID FROM " & TableString & " ORDER BY AccountID")
        ' Moving the index from none to 0 fires SelectedIndexChanged, which draws the first
        ' account's register. With no accounts, the grid stays empty.
        If Combo1.Items.Count > 0 Then Combo1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RefreshRegister()
    End Sub

    Private Sub Combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.SelectedIndexChanged
        RefreshRegister()
    End Sub

    Private Sub RefreshRegister()
        Call OpenAccountingTemp()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        cn.Open()
        ' The DELETE and the INSERT are two statements in one command text, so the temp table ends
        ' up holding only this account. Entries are copied by date, and entries on the same date
        ' by IdentityColumn. The loop below reads them back by TempPrimaryKey, so the running
        ' balance follows this copy order only as far as TempPrimaryKey does.
        Dim cmd As New SQLiteCommand("DELETE FROM " & TableString & "; INSERT INTO " & TableString & " (checkID, [date], payee, cleared, withdrawal, deposit, category, description, IdentityColumn, AccountID) SELECT checkID, [date], payee, cleared, withdrawal, deposit, category, description, IdentityColumn, AccountID FROM Accounting WHERE AccountID = @AccountID ORDER BY [date], IdentityColumn", cn)
        cmd.Parameters.AddWithValue("@AccountID", Trim(Combo1.Text))
        cmd.ExecuteNonQuery()

        Dim tbl As New DataTable(TableString)
        Dim dr As SQLiteDataReader = New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY TempPrimaryKey", cn).ExecuteReader
        tbl.Load(dr)
        dr.Close()
        ' Each row adds its deposit and subtracts its withdrawal. A deposit of 100 followed by a
        ' withdrawal of 30 gives balances of 100 and then 70. The figure is set on the row shown
        ' in the grid and also written back to AccountingTemp.
        Dim balance As Double = 0
        For Each row As DataRow In tbl.Rows
            balance = balance + row("deposit") - row("withdrawal")
            row("balance") = balance
            ' One UPDATE runs per row, all on the connection that is still open. The last balance
            ' stays in the variable for Label8; an empty account shows 0.
            Dim upd As New SQLiteCommand("UPDATE " & TableString & " SET balance = @balance WHERE TempPrimaryKey = @TempPrimaryKey", cn)
            upd.Parameters.AddWithValue("@balance", balance)
            upd.Parameters.AddWithValue("@TempPrimaryKey", row("TempPrimaryKey"))
            upd.ExecuteNonQuery()
        Next
        cn.Close()

        ' The grid shows the DataTable already in memory and does not read the temp table again.
        ' The hidden key columns stay in that table, and Button3 takes IdentityColumn from there.
        BindingSource1.DataSource = tbl
        DataGridView1.DataSource = BindingSource1
        For Each col As String In New String() {"IdentityColumn", "AccountID", "TempPrimaryKey"}
            DataGridView1.Columns.Item(col).Visible = False
        Next
        For Each col As String In New String() {"withdrawal", "deposit", "balance"}
            DataGridView1.Columns.Item(col).DefaultCellStyle.Format = "N" & Decimals1
        Next
        For Each col As DataGridViewColumn In DataGridView1.Columns
            ' Column names become headers in proper case, so withdrawal becomes Withdrawal.
            ' checkID then gets its own header.
            col.HeaderText = StrConv(col.HeaderText, VbStrConv.ProperCase)
        Next
        DataGridView1.Columns.Item("checkID").HeaderText = "Check #"
        DataGridView1.Columns.Item("date").DefaultCellStyle.Format = "d"
        DataGridView1.ClearSelection()
        Label8.Text = "Balance: " & sign & " " & FormatNumber(balance, Decimals1)
    End Sub

    ''' <summary>Adds the entry typed below the register to the account in Combo1.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Top = Button2.Top + 1
        Call Pause(0.04)
        Button2.Top = Button2.Top - 1
        ' Only the account and a numeric amount are required. The other fields may be blank and
        ' are stored trimmed.
        If Trim(Combo1.Text) = "" Or Not IsNumeric(Text5.Text) Then
            MsgBox("Please enter the account and a numeric amount!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        Call OpenAccounting()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("INSERT INTO " & TableString & " (checkID, [date], payee, withdrawal, deposit, category, description, AccountID) VALUES (@checkID, @date, @payee, @withdrawal, @deposit, @category, @description, @AccountID)", cn)
        cmd.Parameters.AddWithValue("@checkID", Trim(Text1.Text))
        ' Only the date part of the picker is kept. Entries on the same day therefore fall back to
        ' IdentityColumn order in the register.
        cmd.Parameters.AddWithValue("@date", DateTimePicker1.Value.Date)
        cmd.Parameters.AddWithValue("@payee", Trim(Text2.Text))
        ' RadioButton2 files the amount as a withdrawal and RadioButton1 as a deposit, and the
        ' other column gets 0. If neither is checked, both are 0.
        cmd.Parameters.AddWithValue("@withdrawal", IIf(RadioButton2.Checked, CDbl(Text5.Text), 0))
        cmd.Parameters.AddWithValue("@deposit", IIf(RadioButton1.Checked, CDbl(Text5.Text), 0))
        cmd.Parameters.AddWithValue("@category", Trim(Text3.Text))
        cmd.Parameters.AddWithValue("@description", Trim(Text4.Text))
        cmd.Parameters.AddWithValue("@AccountID", Trim(Combo1.Text))
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
        ' An account typed for the first time is added to the list, so it can be chosen again
        ' without reopening the form.
        If Not Combo1.Items.Contains(Trim(Combo1.Text)) Then Combo1.Items.Add(Trim(Combo1.Text))
        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        Text4.Text = ""
        Text5.Text = ""
        RefreshRegister()
    End Sub

    ''' <summary>Deletes the chosen register entry from Accounting.</summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button3.Top = Button3.Top + 1
        Call Pause(0.04)
        Button3.Top = Button3.Top - 1
        ' The register is rebuilt from Accounting after every change. The chosen row's
        ' IdentityColumn is the Accounting row it was copied from. Any answer but vbYes leaves the
        ' entry alone.
        If BindingSource1.Current Is Nothing Or DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Please choose the entry to delete!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If msgboxYN("Delete the chosen entry?", "Yes", "No", False) <> "vbYes" Then Exit Sub

        Call OpenAccounting()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("DELETE FROM " & TableString & " WHERE IdentityColumn = @IdentityColumn", cn)
        ' BindingSource1.Current is the chosen row's view of the register table, and its Row
        ' carries the copied IdentityColumn.
        cmd.Parameters.AddWithValue("@IdentityColumn", BindingSource1.Current.Row("IdentityColumn"))
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
        RefreshRegister()
    End Sub
End Class
