''' <summary>
''' The input box behind Module1.inputbox1: Label1 shows the prompt and Text1 the default answer.
''' OK puts the typed text into inputbox1Result; Cancel (or Esc) sets CnclChck and empties
''' inputbox1Result, so a cancelled prompt never hands back an earlier answer. The callers read
''' CnclChck right after the call and reset it themselves.
''' </summary>
Partial Friend Class Form43

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        inputbox1Result = Text1.Text
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CnclChck = True
        inputbox1Result = ""
        Me.Close()
    End Sub

    Private Sub Form43_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Text1.Focus()
    End Sub
End Class
