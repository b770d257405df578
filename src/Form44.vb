''' <summary>
''' The yes/no box behind Module1.msgboxYN: Label1 shows the question, Button9 carries the "yes"
''' caption and Button7 the "no" caption. msgboxYNresult is emptied each time the box appears, so
''' Image3 (shown only when the caller asks for an exit) closes it with neither answer.
''' </summary>
Partial Friend Class Form44

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        msgboxYNresult = "vbYes"
        Me.Close()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        msgboxYNresult = "vbNo"
        Me.Close()
    End Sub

    Private Sub Image3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image3.Click
        Me.Close()
    End Sub

    Private Sub Form44_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            msgboxYNresult = ""
            Button9.Focus()
        End If
    End Sub
End Class
