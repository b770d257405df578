' Values the stock on hand. One query works out each item's cost value and sale value in SQL, and
' FillGrid shows the rows and returns the DataTable it bound. The totals are summed from that
' table, not from the grid cells. Only rows with Stock above zero are read. DELETED ITEM, TIP and
' IDs starting with SERVICE CHARGE are left out.
Imports System.Data.SQLite

Partial Friend Class Form31
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The value of the stock on hand: each item in stock with Stock × SupplyPrice (at cost) and
    ''' Stock × sale price (SupplyPrice plus Markup percent), and the two totals in Label1 and
    ''' Label2.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form31_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)

        Call OpenInventory()
        ' Example: Stock 4, SupplyPrice 10 and Markup 25 give SalePrice 12.5, CostValue 40 and
        ' SaleValue 50.
        Dim cmd As New SQLiteCommand("SELECT ItemID, ItemDescription, Stock, SupplyPrice, (SupplyPrice + (SupplyPrice * Markup / 100.0)) as SalePrice, (Stock * SupplyPrice) as CostValue, (Stock * (SupplyPrice + (SupplyPrice * Markup / 100.0))) as SaleValue FROM " & TableString & " WHERE Stock > 0 and itemid <> @ItemID1 and itemid <> @ItemID2 and itemid NOT LIKE @ItemID3 ORDER BY ItemID")
        cmd.Parameters.AddWithValue("@ItemID1", "DELETED ITEM")
        cmd.Parameters.AddWithValue("@ItemID2", "TIP")
        cmd.Parameters.AddWithValue("@ItemID3", "SERVICE CHARGE%")
        Dim tbl As DataTable = FillGrid(cmd, BindingSource1, DataGridView1)

        Dim CostTotal As Double = 0
        Dim SaleTotal As Double = 0
        ' When no row qualifies, the loop adds nothing, and both labels show a zero total.
        For Each row As DataRow In tbl.Rows
            CostTotal = CostTotal + row("CostValue")
            SaleTotal = SaleTotal + row("SaleValue")
        Next
        ' The totals keep their full precision; FormatNumber rounds them to Decimals1 places only
        ' for the labels, after the shared currency sign.
        Label1.Text = "Value at cost: " & sign & " " & FormatNumber(CostTotal, Decimals1)
        Label2.Text = "Value at sale price: " & sign & " " & FormatNumber(SaleTotal, Decimals1)

        For Each col As String In New String() {"SupplyPrice", "SalePrice", "CostValue", "SaleValue"}
            DataGridView1.Columns.Item(col).DefaultCellStyle.Format = "N" & Decimals1
        Next
        DataGridView1.Columns.Item("ItemDescription").HeaderText = "Description"
        DataGridView1.Columns.Item("SupplyPrice").HeaderText = "Cost"
        DataGridView1.Columns.Item("SalePrice").HeaderText = "Sale Price"
        DataGridView1.Columns.Item("CostValue").HeaderText = "Value at Cost"
        DataGridView1.Columns.Item("SaleValue").HeaderText = "Value at Sale Price"
        DataGridView1.ClearSelection()
    End Sub
End Class
