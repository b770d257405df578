Imports System.Data.SQLite

Partial Friend Class Form16

    ''' <summary>
    ''' Shows the employee table in a read-only grid and offers two ways out. On load the form sets
    ''' the shared connection string from dbpath and reads every employee row into a DataTable bound
    ''' through BindingSource1. It then hides the fourteen pass columns and clears the selection.
    ''' Button17 closes this form and brings Form1 forward; Button3 closes it and opens Form17.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top += 1
        Pause(0.04)
        Button17.Top -= 1

        Me.Close()
        My.Forms.Form1.Show()
        My.Forms.Form1.Activate()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button3.Top += 1
        Pause(0.04)
        Button3.Top -= 1
        Dim f = My.Forms.Form17
        Me.Close()
        f.Show()
        f.Activate()
    End Sub

    Private Sub Form16_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        ' SQLConnectionString is shared, so later queries elsewhere also connect with these
        ' settings.
        SQLConnectionString = "Data Source=" & dbpath & ";" & "Password=" & "rm321"
        SqlCommandString = "select * from employee "
        Dim mycn As New  _
        SQLiteConnection(SQLConnectionString)
        Dim mycm As New  _
        SQLiteCommand(SqlCommandString, mycn)
        Dim myDr As SQLiteDataReader = Nothing
        Try
        mycn.Open()
        myDr = mycm.ExecuteReader
        Dim myDt As New DataTable(TableString)
        ' Load reads all rows before the reader and connection close, so the grid binds to an
        ' in-memory copy.
        myDt.Load(myDr)
        BindingSource1.DataSource = myDt
        DataGridView1.DataSource = BindingSource1
        myDr.Close()
        mycn.Close()
        Finally
            If myDr IsNot Nothing Then myDr.Close()
            mycm.Dispose()
            mycn.Dispose()
        End Try
        ' A column lookup by name returns Nothing when the column is absent, so each line fails if
        ' the table lacks that pass column.
        DataGridView1.Columns("Pass1").Visible = False
        DataGridView1.Columns("Pass2").Visible = False
        DataGridView1.Columns("Pass3").Visible = False
        DataGridView1.Columns("Pass4").Visible = False
        DataGridView1.Columns("Pass5").Visible = False
        DataGridView1.Columns("Pass6").Visible = False
        DataGridView1.Columns("Pass7").Visible = False
        DataGridView1.Columns("Pass8").Visible = False
        DataGridView1.Columns("Pass9").Visible = False
        DataGridView1.Columns("Pass10").Visible = False
        DataGridView1.Columns("Pass11").Visible = False
        DataGridView1.Columns("Pass12").Visible = False
        DataGridView1.Columns("Pass13").Visible = False
        DataGridView1.Columns("Pass14").Visible = False
        ' Leaves no row highlighted when the form opens.
        DataGridView1.ClearSelection()
    End Sub
End Class
