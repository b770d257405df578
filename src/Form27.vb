Imports System.Data.SQLite

Partial Friend Class Form27
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Item look-up for the inventory editor (Form2's Button22): lists the items whose ID or
    ''' description contains the text in Text1, and Button2 (or a double click) loads the chosen
    ''' item into Form2 as if its ID had been typed there.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
    End Sub

    Private Sub Form27_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        Button1_Click(Button1, New System.EventArgs())
    End Sub

    Private Sub Text1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Button1_Click(Button1, New System.EventArgs())
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call OpenInventory()
        Dim cmd As New SQLiteCommand("SELECT ItemID, ItemDescription, Class, Stock FROM " & TableString & " WHERE (ItemID LIKE @find OR ItemDescription LIKE @find) and itemid <> @ItemID1 ORDER BY ItemID")
        cmd.Parameters.AddWithValue("@find", "%" & Trim(Text1.Text) & "%")
        cmd.Parameters.AddWithValue("@ItemID1", "DELETED ITEM")
        FillGrid(cmd, BindingSource1, DataGridView1)
        DataGridView1.Columns.Item("ItemDescription").HeaderText = "Description"
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then Button2_Click(Button2, New System.EventArgs())
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Top = Button2.Top + 1
        Call Pause(0.04)
        Button2.Top = Button2.Top - 1
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("Select an item from the table first!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' Form2 loads an item when its ID box is left, so the ID is put there and the focus is moved
        ' on from it, as when the ID is typed in by hand.
        Dim itemid As String = DataGridView1.CurrentRow.Cells("ItemID").Value.ToString
        Me.Close()
        Form2.Show()
        Form2.Activate()
        AutoComplete = False
        Form2.Text1.Text = itemid
        If AutoCompleteSetting = True Then AutoComplete = True
        Form2.Text1.Focus()
        Form2.Text2.Focus()
    End Sub
End Class
