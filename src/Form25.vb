' Builds one SQL query from the chosen grouping and filters, runs it into DataGridView1 and totals
' its Amount column in Label8. Form25_Load fills the filter lists and the kept report names;
' choosing a kept name copies its settings back into the lists, Button2 stores the current ones,
' and Button3 prints whatever grid Button1 last produced. Combo2 is filled from the GroupBy keys
' and Button1 looks the chosen text up there, so the two must stay in step.
Imports System.Data.SQLite

Partial Friend Class Form25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Customized Reports: the sale lines (Invoice, Cross, the item's Class from Inventory) between
    ''' two dates, narrowed to one employee, register or item class, either line by line or summed by
    ''' item, class, employee, register or day (a refund line, its price negative, takes its
    ''' quantity off). A choice of grouping and filters is kept under a name
    ''' in Reports (OpenReports) and chosen again from Combo1.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    ''' <summary>The grouping choices and the expression each one sums by.</summary>
    Private ReadOnly GroupBy As New Dictionary(Of String, String) From {
        {"Sale Line", ""}, {"Item", "c.ItemID"}, {"Class", "v.Class"}, {"Employee", "i.SalesPerson"},
        {"Register", "i.Register"}, {"Day", "SUBSTR(i.[Date], 1, 10)"}}

    Private Sub Form25_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        ' The default range is the last thirty days up to today.
        DateTimePicker1.Value = Today.AddDays(-30)
        DateTimePicker2.Value = Today
        For Each g As String In GroupBy.Keys
            Combo2.Items.Add(g)
        Next
        Combo2.SelectedIndex = 0
        ' Each filter list gets an "All" entry beside the distinct stored values; the query treats
        ' "All" as no filter.
        FillChoices(Combo3, "SELECT 'All' UNION SELECT DISTINCT SalesPerson FROM Invoice")
        FillChoices(Combo4, "SELECT 'All' UNION SELECT DISTINCT Register FROM Invoice")
        FillChoices(Combo5, "SELECT 'All' UNION SELECT DISTINCT Class FROM Inventory")
        FillChoices(Combo1, "SELECT ReportName FROM Reports")
    End Sub

    ''' <summary>Fills a list with the values the query returns; a filter list starts on "All".</summary>
    Private Sub FillChoices(ByVal Combo As ComboBox, ByVal Sql As String)
        Call OpenReports()
        Combo.Items.Clear()
        ' ORDER BY 1 is appended, so every list is sorted on its one column, "All" included.
        FillList(Combo, Sql & " ORDER BY 1")
        ' Only lists that allow no typing are set to "All"; other styles keep their text.
        If Combo.DropDownStyle = ComboBoxStyle.DropDownList Then Combo.Text = "All"
    End Sub

    ''' <summary>Choosing a kept report puts back its grouping and filters.</summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.SelectedIndexChanged
        Call OpenReports()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString & " WHERE ReportName = @ReportName", cn)
        cmd.Parameters.AddWithValue("@ReportName", Combo1.Text)
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        If dr.Read Then
            ' Setting Text puts back the kept choices; no dates are kept, so Button1 then runs the
            ' report over the dates now chosen.
            Combo2.Text = dr("GroupBy").ToString
            Combo3.Text = dr("SalesPerson").ToString
            Combo4.Text = dr("Register").ToString
            Combo5.Text = dr("Class").ToString
        End If
        dr.Close()
        cn.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Sql As String
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1

        ' "Employee", for example, gives i.SalesPerson, and "Sale Line" gives "", which selects
        ' the unsummed line listing.
        Dim Group As String = GroupBy(Combo2.Text)
        If Group = "" Then
            Sql = "SELECT i.InvoiceID, SUBSTR(i.[Date], 1, 10) AS Day, i.SalesPerson, i.Register, c.ItemID, v.Class, c.Qty, c.Price AS Amount"
        Else
            ' The summed column is named after the choice, e.g. "Day". A refund line with Qty 2
            ' and Price -10 adds -2 to Qty and -10 to Amount; COUNT DISTINCT counts each invoice
            ' once however many lines it has.
            Sql = "SELECT " & Group & " AS " & Combo2.Text & ", COUNT(DISTINCT i.InvoiceID) AS Sales, TOTAL(CASE WHEN c.Price < 0 THEN -c.Qty ELSE c.Qty END) AS Qty, TOTAL(c.Price) AS Amount"
        End If
        ' The LEFT JOIN keeps lines whose item has no Inventory row, with a null Class; such lines
        ' drop out once a class other than All is chosen, since null never equals it.
        Sql = Sql & " FROM Invoice i JOIN [Cross] c ON c.InvoiceID = i.InvoiceID LEFT JOIN Inventory v ON v.ItemID = c.ItemID" &
            " WHERE i.[Date] BETWEEN @dt1 AND @dt2 AND (@emp = 'All' OR i.SalesPerson = @emp) AND (@reg = 'All' OR i.Register = @reg) AND (@cls = 'All' OR v.Class = @cls)"
        ' GROUP BY 1 groups on the first selected column, the chosen expression.
        If Group = "" Then Sql = Sql & " ORDER BY i.InvoiceID, c.LineID" Else Sql = Sql & " GROUP BY 1 ORDER BY 1"

        Call OpenInvoice()
        Dim cmd As New SQLiteCommand(Sql)
        ' Both ends are bound as midnight of their chosen days, taken back through the short date
        ' text.
        cmd.Parameters.AddWithValue("@dt1", CDate(DateTimePicker1.Value.ToShortDateString))
        cmd.Parameters.AddWithValue("@dt2", CDate(DateTimePicker2.Value.ToShortDateString))
        cmd.Parameters.AddWithValue("@emp", Combo3.Text)
        cmd.Parameters.AddWithValue("@reg", Combo4.Text)
        cmd.Parameters.AddWithValue("@cls", Combo5.Text)
        Dim tbl As DataTable = FillGrid(cmd, BindingSource1, DataGridView1)
        ' Both query shapes name the money column Amount, so this format and the total below work
        ' for either.
        DataGridView1.Columns.Item("Amount").DefaultCellStyle.Format = "N" & Decimals1
        DataGridView1.ClearSelection()

        Dim Amount As Double = 0
        ' Adds up the returned rows, so the total follows the filters and, for grouped rows,
        ' equals the sum of the per-group amounts.
        For Each row As DataRow In tbl.Rows
            Amount = Amount + row("Amount")
        Next
        Label8.Text = "Total: " & sign & " " & FormatNumber(Amount, Decimals1)
    End Sub

    ''' <summary>Keeps the grouping and filters under the name in Combo1, replacing a report of that name.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Top = Button2.Top + 1
        Call Pause(0.04)
        Button2.Top = Button2.Top - 1
        If Trim(Combo1.Text) = "" Then
            MsgBox("Please enter a name for the report!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        Call OpenReports()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        ' Deleting the old row first makes a save under an existing name replace it instead of
        ' adding a second one.
        Dim cmd As New SQLiteCommand("DELETE FROM " & TableString & " WHERE ReportName = @ReportName; INSERT INTO " & TableString & " (ReportName, GroupBy, SalesPerson, Register, Class) VALUES (@ReportName, @GroupBy, @SalesPerson, @Register, @Class)", cn)
        cmd.Parameters.AddWithValue("@ReportName", Trim(Combo1.Text))
        cmd.Parameters.AddWithValue("@GroupBy", Combo2.Text)
        cmd.Parameters.AddWithValue("@SalesPerson", Combo3.Text)
        cmd.Parameters.AddWithValue("@Register", Combo4.Text)
        cmd.Parameters.AddWithValue("@Class", Combo5.Text)
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
        ' A new name joins the list at once without reloading it.
        If Not Combo1.Items.Contains(Trim(Combo1.Text)) Then Combo1.Items.Add(Trim(Combo1.Text))
        MsgBox("The report was kept as " & Trim(Combo1.Text) & ".", MsgBoxStyle.Information, "Customized Reports")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button3.Top = Button3.Top + 1
        Call Pause(0.04)
        Button3.Top = Button3.Top - 1
        ' The print title carries the report name, the date range and the total shown in Label8.
        PrintGrid("Report " & Trim(Combo1.Text) & ": " & DateTimePicker1.Value.ToShortDateString & " - " & DateTimePicker2.Value.ToShortDateString & "   " & Label8.Text, DataGridView1)
    End Sub
End Class
