Imports System.Data.SQLite

Partial Friend Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The inventory without its cost and markup: the item, its class, supplier, stock and the sale
    ''' price worked out from them. Form4 is the confidential browser with every column.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)

        Call OpenInventory()
        ' Only the public columns are read; the sale price is SupplyPrice plus Markup percent.
        Dim cmd As New SQLiteCommand("SELECT ItemID, ItemDescription, Class, (SupplyPrice + (SupplyPrice * Markup / 100.0)) as SalePrice, Stock, SupplierID, DateSupplied FROM " & TableString & " WHERE itemid <> @ItemID1 and itemid <> @ItemID2 and itemid NOT LIKE @ItemID3 ORDER BY ItemID")
        cmd.Parameters.AddWithValue("@ItemID1", "DELETED ITEM")
        cmd.Parameters.AddWithValue("@ItemID2", "TIP")
        cmd.Parameters.AddWithValue("@ItemID3", "SERVICE CHARGE%")
        FillGrid(cmd, BindingSource1, DataGridView1)

        DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N" & Decimals1
        DataGridView1.Columns.Item("ItemDescription").HeaderText = "Description"
        DataGridView1.Columns.Item("SalePrice").HeaderText = "Sale Price"
        DataGridView1.ClearSelection()
    End Sub
End Class
