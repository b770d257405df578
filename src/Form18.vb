Imports System.Data.SQLite

Partial Friend Class Form18
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Time Clock Table: the TimeClock rows, newest day first, with the employees' names. Edit
    ''' Entry opens the chosen row in the time-clock editor Form26 (its Edit loads it there); the
    ''' table is read again each time this form comes back to the front.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form18_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        RefreshTable()
    End Sub

    Private Sub Form18_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        RefreshTable()
    End Sub

    Private Sub RefreshTable()
        Call OpenTimeClock()
        Dim cmd As New SQLiteCommand("SELECT t.[Date], t.empnumber, e.EmpFN, e.EmpLN, t.in1, t.out1, t.in2, t.out2, t.in3, t.out3 FROM " & TableString & " t LEFT JOIN Employee e ON e.EmpNumber = t.empnumber ORDER BY t.[Date] DESC, t.empnumber")
        FillGrid(cmd, BindingSource1, DataGridView1)
        DataGridView1.Columns.Item("Date").DefaultCellStyle.Format = "d"
        DataGridView1.Columns.Item("empnumber").HeaderText = "Employee #"
        DataGridView1.Columns.Item("EmpFN").HeaderText = "First Name"
        DataGridView1.Columns.Item("EmpLN").HeaderText = "Last Name"
        DataGridView1.ClearSelection()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Please choose the entry to edit!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        Dim row As DataRow = BindingSource1.Current.Row
        With Form26
            .Show()
            .Activate()
            .Text1.Text = row("empnumber")
            .Text9.Text = CDate(row("Date")).Date
            .Button17.PerformClick()
        End With
    End Sub
End Class
