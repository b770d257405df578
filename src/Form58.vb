' Keeps a cash drawer count in a four-column grid. On load, the first row of the cash balance
' table becomes twenty Coin/Bill rows holding their face values, with every count at 0, and Label2
' shows the last saved date and amount. Any change to a face value or a count runs CountTotal,
' which recomputes each row's amount and the total. Saving runs CountTotal once more and writes
' the face values, the total and today's date back to the table; the counts themselves are never
' stored.
Imports System.Data.SQLite

Partial Friend Class Form58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cash Drawer Counting Tool: one grid row per coin and bill kind of CashBalance (coin1..coin10,
    ''' bill1..bill10 hold the face values, 0 for a kind not used), where the user types how many of
    ''' each are in the drawer. Label1 shows the total; Save keeps the face values and the total with
    ''' today's date (BalanceDate, BalanceAmount), which Label2 shows as the last count.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Drops the button one pixel for Pause(0.04) and lifts it back, a pressed look, before
        ' this form closes and Form1 returns.
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form58_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        DataGridView1.Columns.Add("Kind", "Coin / Bill")
        DataGridView1.Columns.Add("Value", "Face Value")
        DataGridView1.Columns.Add("Count", "Count")
        DataGridView1.Columns.Add("Amount", "Amount")
        ' Only Value and Count (column indexes 1 and 2) can be typed into, which is what the
        ' CellValueChanged handler filters on.
        DataGridView1.Columns.Item("Kind").ReadOnly = True
        DataGridView1.Columns.Item("Amount").ReadOnly = True

        ' OpenCashBalance runs before SQLConnectionString and SqlCommandString are read, and again
        ' before saving, where TableString is read as well.
        Call OpenCashBalance()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString & " LIMIT 1", cn)
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        If dr.Read Then
            For Each kind As String In New String() {"coin", "bill"}
                For i As Integer = 1 To 10
                    ' The save turns each row name back into its column by dropping the space and
                    ' lower-casing it, e.g. "Bill 3" → "bill3". If the table has no row, the grid
                    ' stays empty.
                    DataGridView1.Rows.Add(StrConv(kind, VbStrConv.ProperCase) & " " & i, dr(kind & i).ToString, "0", "")
                Next
            Next
            Label2.Text = "Last count: " & dr("BalanceDate").ToString & "   " & sign & " " & dr("BalanceAmount").ToString
        End If
        dr.Close()
        cn.Close()
        CountTotal()
    End Sub

    ''' <summary>Works out each row's amount (face value × count) and the total in Label1.</summary>
    Private Function CountTotal() As Double
        Dim total As Double = 0
        For Each rw As DataGridViewRow In DataGridView1.Rows
            ' Val reads a blank or non-numeric cell as 0, so a half-typed row adds nothing; e.g. a
            ' face value of 0.25 with a count of 8 gives 2.
            Dim amount As Double = Val(rw.Cells("Value").Value) * Val(rw.Cells("Count").Value)
            rw.Cells("Amount").Value = FormatNumber(amount, Decimals1)
            total = total + amount
        Next
        Label1.Text = "Total in the drawer: " & sign & " " & FormatNumber(total, Decimals1)
        CountTotal = total
    End Function

    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' Writing the Amount cells (column 3) raises this event again, but that column is filtered
        ' out, so the recalculation does not repeat itself.
        If e.RowIndex >= 0 And (e.ColumnIndex = 1 Or e.ColumnIndex = 2) Then CountTotal()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        For Each rw As DataGridViewRow In DataGridView1.Rows
            rw.Cells("Count").Value = "0"
        Next
        CountTotal()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Call Pause(0.04)
        Button19.Top = Button19.Top - 1
        ' Commits a cell still being edited, so its count is part of the total that is saved.
        DataGridView1.EndEdit()
        Dim total As Double = CountTotal()

        Call OpenCashBalance()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("", cn)
        Dim sets As String = "BalanceDate = @BalanceDate, BalanceAmount = @BalanceAmount"
        For Each rw As DataGridViewRow In DataGridView1.Rows
            Dim col As String = LCase(Replace(rw.Cells("Kind").Value, " ", ""))
            sets = sets & ", " & col & " = @" & col
            cmd.Parameters.AddWithValue("@" & col, Trim(rw.Cells("Value").Value))
        Next
        ' Without a WHERE clause, the columns are set on every row of the table; the load reads
        ' back only the first one.
        cmd.CommandText = "UPDATE " & TableString & " SET " & sets
        cmd.Parameters.AddWithValue("@BalanceDate", Today.ToShortDateString)
        cmd.Parameters.AddWithValue("@BalanceAmount", FormatNumber(total, Decimals1))
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
        Label2.Text = "Last count: " & Today.ToShortDateString & "   " & sign & " " & FormatNumber(total, Decimals1)
        MsgBox("The count was saved.", MsgBoxStyle.Information, "Cash Drawer Counting Tool")
    End Sub
End Class
