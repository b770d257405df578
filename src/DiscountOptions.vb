''' <summary>
''' Opened by Form1's Discount button once the discount permission is checked. Each choice closes
''' this form and runs the matching Form1 routine, which asks for the value: Button1 a percentage
''' off the item whose line number is in Form1.Text6 (Discount1), Button2 a percentage off every
''' line (Discount2), Button3 an amount spread over the ticket (Discount3). Button6 only closes.
''' </summary>
Partial Friend Class DiscountOptions

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Form1.Discount1()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        Form1.Discount2()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
        Form1.Discount3()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
        Form1.Text1.Focus()
    End Sub
End Class
