Imports System.Data.SQLite
''' <summary>
''' Chooses the card processor. The choice is stored, exactly as the processor forms' callers
''' compare it, in Setup.CCProcessing of the database at dbpath and in the global CCProcessing.
''' From the Setup menu only Button1 (Save) shows. On the sale path (shown as a dialog when no known
''' processor is set, or from a processor form's Change Processor button) Button17 saves and goes on
''' to charge the payment through the chosen processor, and Button18 cancels.
''' </summary>
Partial Friend Class ChangeProcessor

    Private Sub ChangeProcessor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        If Combo1.Items.Contains(CCProcessing) Then Combo1.SelectedItem = CCProcessing Else Combo1.SelectedItem = "none"
    End Sub

    Private Sub SaveProcessor()
        OpenSetupNT()
        Dim SQLConn As New SQLiteConnection(SQLConnectionString)
        SQLConn.Open()
        Dim SQLCmd As New SQLiteCommand("UPDATE " & TableString & " SET CCProcessing = @CCProcessing", SQLConn)
        SQLCmd.Parameters.AddWithValue("@CCProcessing", Combo1.Text)
        SQLCmd.ExecuteNonQuery()
        SQLConn.Close()
        CCProcessing = Combo1.Text
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveProcessor()
        MsgBox("Card processing: " & CCProcessing, MsgBoxStyle.Information, "Done")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the choice, then charges the payment as MoneyCollection (one card payment) or chargeit
    ''' (a part of a multiple payment) would have with this processor.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        SaveProcessor()
        Me.Dispose()
        If Strings.Left(payment, 8) = "Multiple" Then
            chargeit()
        ElseIf CCProcessing = "X-Charge" Then
            XCHARGE.Button19.Visible = False
            XCHARGE.Button20.Visible = False
            XCHARGE.Button5.Visible = False
            XCHARGE.Button7.Visible = False
            XCHARGE.ShowDialog()
        ElseIf CCProcessing = "MerchantWARE" Then
            MerchantWARE.Button3.Visible = False
            MerchantWARE.Button5.Visible = False
            MerchantWARE.ShowDialog()
        ElseIf CCProcessing = "PCCharge" Then
            PCCharge.Button18.Visible = False
            PCCharge.Button19.Visible = False
            PCCharge.ShowDialog()
        ElseIf CCProcessing = "ChargeItPro" Then
            ChargeItPro.Button19.Visible = False
            ChargeItPro.Button20.Visible = False
            ChargeItPro.Button5.Visible = False
            ChargeItPro.ShowDialog()
        ElseIf CCProcessing = "Mercury" Then
            MercuryPay.Button19.Visible = False
            MercuryPay.Button9.Visible = False
            MercuryPay.Button20.Visible = False
            MercuryPay.Button7.Visible = False
            MercuryPay.ShowDialog()
        ElseIf CCProcessing = "Mercury2" Then
            MercuryPay2.Button19.Visible = False
            MercuryPay2.Button9.Visible = False
            MercuryPay2.Button7.Visible = False
            MercuryPay2.ShowDialog()
        End If
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Me.Dispose()
    End Sub
End Class
