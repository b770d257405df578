Imports System.Data.SQLite

Partial Friend Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Split check for a table order (Form53's Button12 sets Text3 to the table and Text4 to its
    ''' server). The table's placed lines (TableGrid) are listed; Button1 takes the lines chosen in
    ''' the grid to the sale screen the way Form53's "check out" (Button10) takes them all: their
    ''' stock is put back and they are rung up again on Form1 with FromTable set, so that finishing
    ''' the sale removes just those lines from the table (Module1's DeleteFromTable).
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
    End Sub

    Private Sub Form36_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        RefreshLines()
    End Sub

    ''' <summary>
    ''' Form53 may give the open form another table: its lines are then read again.
    ''' </summary>
    Private Sub Text3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text3.TextChanged
        If Me.Visible Then RefreshLines()
    End Sub

    Private Sub RefreshLines()
        Call OpenTableGrid()
        Dim cmd As New SQLiteCommand("SELECT IdentityColumn, itemno, qty, ItemID FROM " & TableString & " WHERE tablename = @tablename ORDER BY itemno")
        cmd.Parameters.AddWithValue("@tablename", Trim(Text3.Text))
        FillGrid(cmd, BindingSource1, DataGridView1)
        DataGridView1.Columns.Item("IdentityColumn").Visible = False
        DataGridView1.Columns.Item("itemno").HeaderText = "Line"
        DataGridView1.Columns.Item("qty").HeaderText = "Qty"
        DataGridView1.Columns.Item("ItemID").HeaderText = "Item"
        DataGridView1.Columns.Item("ItemID").Width = 200
        DataGridView1.ClearSelection()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Select the line(s) of this check to pay first!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' The chosen lines, in the order of the order.
        Dim qty As New List(Of String)
        Dim itemid As New List(Of String)
        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.Selected Then
                qty.Add(row.Cells("qty").Value.ToString)
                itemid.Add(row.Cells("ItemID").Value.ToString)
            End If
        Next

        CnclChck = False
        Form1.Button7_Click(Form1.Button7, New System.EventArgs())
        FromTable = True
        FromTableNo = Trim(Text3.Text)

        ' Each line's stock is put back first, since ringing it up again takes it off again.
        For i As Integer = 0 To qty.Count - 1
            Call OpenInventory()
            Dim cn As New SQLiteConnection(SQLConnectionString)
            Dim cmd As New SQLiteCommand("UPDATE " & TableString & " SET stock = stock + @stock WHERE itemid = @itemid and dtq = @dtq", cn)
            cmd.Parameters.AddWithValue("@stock", qty(i))
            cmd.Parameters.AddWithValue("@itemid", UCase(Trim(itemid(i))))
            cmd.Parameters.AddWithValue("@dtq", 0)
            cn.Open()
            cmd.ExecuteNonQuery()
            cn.Close()
        Next

        For i As Integer = 0 To qty.Count - 1
            AutoComplete = False
            If Microsoft.VisualBasic.Left(Trim(LCase(itemid(i))), 14) = "service charge" Then
                Form1.ForcedServiceCharge(Mid(Trim(LCase(itemid(i))), 16, Len(Trim(itemid(i))) - 16))
            Else
                Form1.Text7.Text = qty(i)
                Form1.Text1.Text = itemid(i)
                Form1.Text1_KeyPress(Nothing, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
            End If
            If AutoCompleteSetting = True Then AutoComplete = True
        Next

        ' The table's server becomes the salesperson of this sale, as in Form53's check out.
        If salesperson <> Trim(Text4.Text) Then
            salesperson = Trim(Text4.Text)
            Call OpenEmployee()
            Dim cn As New SQLiteConnection(SQLConnectionString)
            Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE EmpNumber = @EmpNumber", cn)
            cmd.Parameters.AddWithValue("@EmpNumber", salesperson)
            cn.Open()
            Dim dr As SQLiteDataReader = cmd.ExecuteReader
            If dr.Read Then
                EmpFN = dr("empfn")
                EmpLN = dr("empln")
            End If
            dr.Close()
            cn.Close()
        End If

        table1 = Trim(Text3.Text)
        CloseAllFormsBut1()
    End Sub
End Class
