''' <summary>
''' MerchantWARE, the card form of Setup.CCProcessing = "MerchantWARE", as a sale paid in parts
''' (Form50) charges its first card through Module1.chargeit.
''' </summary>
Public Class MerchantWareTests

    <Fact>
    Public Sub ChargingTheFirstPart_OpensMerchantWARE_LoadFillsTheAccountAndTheAmount()
        SharedTestData.MakeDatabase()
        ' The table holds one account row with Genius set to 1, which Load should put into the
        ' combo, site box and Genius check box.
        SharedTestData.Run("DELETE FROM MerchantWare",
                           "INSERT INTO MerchantWare (AccountName, SiteID, Key1, ForcedDuplicates, Genius, IPAddress, TerminalID) VALUES ('Main', 'S123', 'K456', 0, 1, '127.0.0.1', 'T1')")
        ' These Module1 globals describe a part-paid sale whose first charge is 12.50 on invoice
        ' 1001; chargeit reads them.
        RM.Module1.CCProcessing = "MerchantWARE"
        RM.Module1.Refund = False
        RM.Module1.payment = "Multiple: "
        RM.Module1.charge1 = True
        RM.Module1.Form50Text1 = "12.50"
        RM.Module1.Decimals1 = 2
        RM.Module1.invoiceid = "1001"
        Dim seen As RM.MerchantWARE = Nothing
        Dim shown As Boolean, amount, account, site, invoice As String, genius, gift As Boolean
        ' chargeit blocks while its form is open, so a WinForms timer, whose Tick still fires
        ' inside the modal loop, polls for the form.
        Using watch As New System.Windows.Forms.Timer With {.Interval = 300}
            AddHandler watch.Tick, Sub()
                                       seen = Application.OpenForms.OfType(Of RM.MerchantWARE)().FirstOrDefault()
                                       If seen Is Nothing Then Return
                                       ' The timer is stopped first so a later tick cannot run the
                                       ' handler twice.
                                       watch.Stop()
                                       shown = seen.Visible And seen.Modal
                                       amount = seen.TextAmount.Text
                                       account = seen.Combo1.Text
                                       site = seen.TextBox1.Text
                                       invoice = seen.Text3.Text
                                       genius = seen.CheckBox2.Checked
                                       gift = seen.Button6.Visible Or seen.Button4.Visible Or seen.Button3.Visible
                                       ' Closing ends the modal loop so chargeit returns; the
                                       ' values are copied first for the asserts.
                                       seen.Close()
                                   End Sub
            watch.Start()
            RM.Module1.chargeit()
        End Using
        Assert.True(shown)
        Assert.Equal("12.50", amount)
        Assert.Equal("Main", account)
        Assert.Equal("S123", site)
        Assert.Equal("1001", invoice)
        Assert.True(genius)
        Assert.False(gift)
        ' Close only hides a modally shown form, so it is disposed here.
        seen.Dispose()
    End Sub
End Class
