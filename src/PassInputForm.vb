''' <summary>
''' The password box behind Module1.PassInputBox1 (the login of Form61): Text1 shows * for each typed
''' character. OK puts the typed text into inputbox1Result; Cancel (or Esc) sets CnclChck and empties
''' inputbox1Result, so a cancelled login never hands back an earlier password.
''' </summary>
Partial Friend Class PassInputForm

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        inputbox1Result = Text1.Text
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CnclChck = True
        inputbox1Result = ""
        Me.Close()
    End Sub

    Private Sub PassInputForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Text1.Focus()
    End Sub
End Class
