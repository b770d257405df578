''' <summary>
''' Shown by PCCharge when CheckMID finds no valid integration key for the merchant number: the
''' integration fee is unpaid. The fee can't be paid from this station, so the form answers unpaid
''' and unlocks nothing; the PCCharge integration stays locked until a valid key is entered in
''' PCCharge's activation box.
''' </summary>
Partial Friend Class PayPalPayment

    Private Sub PayPalPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        Label1.Text = "PCCharge integration fee: UNPAID" & vbCrLf & vbCrLf & "The payment of the integration fee can't be made from this station. The PCCharge integration stays locked until a valid integration key for your merchant number is entered on the PCCharge screen."
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
