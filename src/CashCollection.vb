''' <summary>
''' The cash tender box behind Module1.CashCollectionBox: Label1 asks for the amount still due and
''' Text1 offers it. OK puts the typed text into inputbox1Result; Cancel (or Esc) sets CnclChck and
''' empties inputbox1Result. The sale loop in MoneyCollection asks again until the entries cover
''' the total, and a cancel ends it.
''' </summary>
Partial Friend Class CashCollection

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        inputbox1Result = Text1.Text
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CnclChck = True
        inputbox1Result = ""
        Me.Close()
    End Sub

    Private Sub CashCollection_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Text1.Focus()
    End Sub
End Class
