Imports System.Data.SQLite

Partial Friend Class Form45
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the items that have the low-stock alert (Lsa) set and whose Stock has come down to
    ''' their alert level (lsan) or below, the same test the sale screen warns with.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form45_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)

        Call OpenInventory()
        Dim cmd As New SQLiteCommand("SELECT ItemID, ItemDescription, Class, Stock, lsan, SupplierID FROM " & TableString & " WHERE Lsa = @Lsa and Stock <= lsan ORDER BY ItemID")
        cmd.Parameters.AddWithValue("@Lsa", True)
        FillGrid(cmd, BindingSource1, DataGridView1)

        DataGridView1.Columns.Item("ItemDescription").HeaderText = "Description"
        DataGridView1.Columns.Item("lsan").HeaderText = "Alert Level"
        DataGridView1.ClearSelection()
    End Sub
End Class
