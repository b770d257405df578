Imports System.Data.SQLite
Partial Class Form23
    Inherits System.Windows.Forms.Form

    Private Sub UpgradeSupplyPricesInCrossTable()

        Dim cn As New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
        ' Only cross rows with Supply = 0 and a matching Inventory ItemID change; without EXISTS,
        ' unmatched zero rows would get NULL from the subquery.
        Dim cm As New SQLiteCommand("UPDATE [cross] SET Supply = (SELECT SupplyPrice FROM Inventory WHERE Inventory.ItemID = [cross].ItemID) WHERE EXISTS (SELECT SupplyPrice FROM Inventory WHERE Inventory.ItemID = [cross].ItemID) and Supply =0", cn)

        cn.Open()
        Try

            ' Runs the single UPDATE and discards the affected-row count.
            cm.ExecuteNonQuery()

        Catch ex As Exception

        End Try
        cn.Close()

    End Sub

End Class
