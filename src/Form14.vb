' Fills a read-only grid with every Customer row, ordered by CustomerID, when the form opens;
' Button17 closes it and brings Form1 back.
Imports System.Data.SQLite

Partial Friend Class Form14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the Customer table in a read-only grid, the way Form16 shows the employees.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form14_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)

        Call OpenCustomer()
        ' ORDER BY is appended to the query text OpenCustomer leaves in SqlCommandString.
        Dim mycm As New SQLiteCommand(SqlCommandString & " ORDER BY CustomerID")
        FillGrid(mycm, BindingSource1, DataGridView1)
        ' No row starts highlighted.
        DataGridView1.ClearSelection()
    End Sub
End Class
