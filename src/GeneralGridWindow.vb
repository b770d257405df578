''' <summary>
''' A grid pop-up the report screens fill row by row (Label3 the title, DataGridView1 the rows) and
''' size to the grid. Button21 closes it, which disposes it, so the next caller starts with an
''' empty grid.
''' </summary>
Partial Friend Class GeneralGridWindow

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
