Imports System.Data.SQLite

Partial Friend Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Business Traffic Report: the sales between two dates (Invoice.Date) counted by the hour of
    ''' the sale (Invoice.Time) or by the day of the week, each with its number of sales and the sum
    ''' of their lines (Cross.Price).
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form12_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        DateTimePicker1.Value = Today.AddDays(-30)
        DateTimePicker2.Value = Today
    End Sub

    ''' <summary>
    ''' Runs the traffic query grouped by the given expression, which names the period in the first
    ''' column, in the order of PeriodOrder. The dates are bound as FinishSale stores them, midnight
    ''' of the day.
    ''' </summary>
    Private Sub ShowTraffic(ByVal Period As String, ByVal PeriodOrder As String, ByVal PeriodTitle As String)
        Call OpenInvoice()
        Dim cmd As New SQLiteCommand("SELECT " & Period & " AS Period, COUNT(DISTINCT i.InvoiceID) AS Sales, TOTAL(c.Price) AS Amount, MIN(" & PeriodOrder & ") AS PeriodOrder FROM " & TableString & " i LEFT JOIN [Cross] c ON c.InvoiceID = i.InvoiceID WHERE i.[Date] BETWEEN @dt1 AND @dt2 GROUP BY Period ORDER BY PeriodOrder")
        cmd.Parameters.AddWithValue("@dt1", CDate(DateTimePicker1.Value.ToShortDateString))
        cmd.Parameters.AddWithValue("@dt2", CDate(DateTimePicker2.Value.ToShortDateString))
        Dim tbl As DataTable = FillGrid(cmd, BindingSource1, DataGridView1)
        DataGridView1.Columns.Item("PeriodOrder").Visible = False
        DataGridView1.Columns.Item("Period").HeaderText = PeriodTitle
        DataGridView1.Columns.Item("Amount").DefaultCellStyle.Format = "N" & Decimals1
        DataGridView1.ClearSelection()

        Dim Sales As Integer = 0
        Dim Amount As Double = 0
        For Each row As DataRow In tbl.Rows
            Sales = Sales + row("Sales")
            Amount = Amount + row("Amount")
        Next
        Label3.Text = "Sales: " & Sales & "     Amount: " & sign & " " & FormatNumber(Amount, Decimals1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        ShowTraffic("SUBSTR(i.[Time], 12, 2) || ':00 - ' || SUBSTR(i.[Time], 12, 2) || ':59'", "SUBSTR(i.[Time], 12, 2)", "Hour")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Top = Button2.Top + 1
        Call Pause(0.04)
        Button2.Top = Button2.Top - 1
        ShowTraffic("CASE strftime('%w', i.[Date]) WHEN '0' THEN 'Sunday' WHEN '1' THEN 'Monday' WHEN '2' THEN 'Tuesday' WHEN '3' THEN 'Wednesday' WHEN '4' THEN 'Thursday' WHEN '5' THEN 'Friday' ELSE 'Saturday' END", "strftime('%w', i.[Date])", "Day")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button3.Top = Button3.Top + 1
        Call Pause(0.04)
        Button3.Top = Button3.Top - 1
        PrintGrid("Business traffic report: " & DateTimePicker1.Value.ToShortDateString & " - " & DateTimePicker2.Value.ToShortDateString & "   " & Label3.Text, DataGridView1)
    End Sub
End Class
