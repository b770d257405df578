' Searches items without showing costs. Pressing Enter in Text1 and clicking Button1 both end in
' Button1_Click, so both give the same search. Button1_Click runs OpenInventory, builds the query
' with TableString as the table name, and lets FillGrid bind the rows to the grid. Only after that
' are the columns restyled by name.
Imports System.Data.SQLite

Partial Friend Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds items whose ID or description contains the text typed in Text1 (Enter or Button1)
    ''' and lists them with their class, stock and sale price; costs are not shown.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form30_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
    End Sub

    Private Sub Text1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        ' Character code 13 is Enter. Marking it handled keeps it out of the box, and the search
        ' runs as if Button1 were pressed.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Button1_Click(Button1, New System.EventArgs())
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1

        Call OpenInventory()
        ' The search text is trimmed and wrapped in % on both ends, so a blank Text1 lists every
        ' item but DELETED ITEM. SQLite's LIKE ignores case for ASCII letters. The sale price
        ' divides by 100.0 so it is not cut to a whole number: SupplyPrice 10 with Markup 25 gives
        ' 12.5.
        Dim cmd As New SQLiteCommand("SELECT ItemID, ItemDescription, Class, Stock, (SupplyPrice + (SupplyPrice * Markup / 100.0)) as SalePrice FROM " & TableString & " WHERE (ItemID LIKE @find OR ItemDescription LIKE @find) and itemid <> @ItemID1 ORDER BY ItemID")
        cmd.Parameters.AddWithValue("@find", "%" & Trim(Text1.Text) & "%")
        cmd.Parameters.AddWithValue("@ItemID1", "DELETED ITEM")
        FillGrid(cmd, BindingSource1, DataGridView1)

        ' These names must match the aliases in the SELECT. With Decimals1 at 2 the format is N2,
        ' so 12.5 shows as 12.50.
        DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N" & Decimals1
        DataGridView1.Columns.Item("ItemDescription").HeaderText = "Description"
        DataGridView1.Columns.Item("SalePrice").HeaderText = "Sale Price"
        DataGridView1.ClearSelection()
    End Sub
End Class
