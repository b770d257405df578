Imports System.Reflection

''' <summary>
''' The database the program starts on: src/RM.schema.sql, run through sqlite3 as the build does,
''' then Form1's own upgrade ladder and RepairDatabase.
''' </summary>
Public Class DatabaseTests

    Private Shared ReadOnly DbFile As String = Path.Combine(Application.StartupPath, "RM.db3")

    ''' <summary>Every table as "name: column type notnull default pk, ..." in lower case, sorted.</summary>
    Private Shared Function Tables(cn As SQLiteConnection) As List(Of String)
        Dim names As New List(Of String)
        Using rd = New SQLiteCommand("SELECT name FROM sqlite_master WHERE type = 'table' AND name <> 'sqlite_sequence'", cn).ExecuteReader()
            While rd.Read() : names.Add(rd.GetString(0)) : End While
        End Using
        Dim result As New List(Of String)
        For Each t In names
            Dim cols As New List(Of String)
            Using rd = New SQLiteCommand("PRAGMA table_info([" & t & "])", cn).ExecuteReader()
                While rd.Read() : cols.Add(String.Join(" ", rd("name"), rd("type"), rd("notnull"), rd("dflt_value"), rd("pk"))) : End While
            End Using
            result.Add((t & ": " & String.Join(", ", cols)).ToLowerInvariant())
        Next
        result.Sort()
        Return result
    End Function

    ''' <summary>
    ''' A database older than every upgrade step, on the shipped schema: Form1's ladder, step by
    ''' step as Form1_Load runs it, then RepairDatabase, must show no box and leave every table
    ''' with the schema's columns, its first rows kept and dbver at the ladder's last step.
    ''' </summary>
    <Fact>
    Public Sub SchemaFile_UpgradeLadderAndRepair_BringItBackToItself()
        SharedTestData.MakePlainDatabase()
        Dim schema As List(Of String)
        ' The first start encrypts the plain file (Form1_Load); the ladder's connections carry the key.
        Using cn As New SQLiteConnection("Data Source=" & DbFile)
            cn.Open()
            schema = Tables(cn)
            Call New SQLiteCommand("UPDATE Setup SET dbver = '2.33'", cn).ExecuteNonQuery()
            cn.ChangePassword("rm321")
        End Using

        Dim main As New RM.Form1()
        Dim steps = {"2333", "2335", "2336", "2337", "2338", "2341", "2342", "2344", "2347", "23481", "23483", "2349", "235", "2352", "2353", "2358"}
        Dim shown = SharedTestData.DialogsShownBy(Sub()
                                                      For Each s In steps
                                                          GetType(RM.Form1).GetMethod("ExecuteUpgradeDB" & s, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, Nothing)
                                                      Next
                                                      main.RepairDatabase()
                                                  End Sub)

        Assert.Empty(shown)
        Using cn As New SQLiteConnection("Data Source=" & DbFile & ";Password=rm321")
            cn.Open()
            Assert.Equal(schema, Tables(cn))
            Assert.Equal("2.3581", New SQLiteCommand("SELECT dbver FROM Setup", cn).ExecuteScalar())
            Assert.Equal("Your Company's Name Goes Here", New SQLiteCommand("SELECT CompanyName FROM Setup", cn).ExecuteScalar())
            Assert.Equal("Arial", New SQLiteCommand("SELECT ReceiptFontName FROM Setup6", cn).ExecuteScalar())
            Assert.Equal(1L, New SQLiteCommand("SELECT COUNT(*) FROM Customer WHERE CustomerID = 0", cn).ExecuteScalar())
        End Using
    End Sub

    ''' <summary>
    ''' Step 2.347 rebuilds Markup with the printer flags. Where the old table holds a Class twice the
    ''' copy fails, and the old tax classes must then stay in MarkupOld rather than be dropped.
    ''' </summary>
    <Fact>
    Public Sub Upgrade2347_AMarkupCopyThatFails_KeepsTheOldTaxClasses()
        SharedTestData.MakePlainDatabase()
        Using cn As New SQLiteConnection("Data Source=" & DbFile)
            cn.Open()
            Call New SQLiteCommand("DROP TABLE Markup; CREATE TABLE Markup (Class text, Tax real, Tax2 real); INSERT INTO Markup VALUES ('FOOD', 8, 0), ('FOOD', 8, 0)", cn).ExecuteNonQuery()
            cn.ChangePassword("rm321")
        End Using
        Dim main As New RM.Form1()
        SharedTestData.DialogsShownBy(Sub() GetType(RM.Form1).GetMethod("ExecuteUpgradeDB2347", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, Nothing))
        Using cn As New SQLiteConnection("Data Source=" & DbFile & ";Password=rm321")
            cn.Open()
            Assert.Equal(2L, New SQLiteCommand("SELECT COUNT(*) FROM MarkupOld WHERE Class = 'FOOD'", cn).ExecuteScalar())
        End Using
    End Sub

    ''' <summary>The 2.337 rebuild of Cross keeps a sold line whose item is no longer in inventory.</summary>
    <Fact>
    Public Sub Upgrade2337_KeepsInvoiceLinesOfItemsGoneFromInventory()
        SharedTestData.MakeDatabase()
        SharedTestData.Run("INSERT INTO Inventory (ItemID, SupplyPrice) VALUES ('APL1', 2)",
                           "INSERT INTO [Cross] (InvoiceID, LineID, ItemID, Price, Qty) VALUES (1, 1, 'APL1', 3, 1), (1, 2, 'GONE', 5, 1)")
        GetType(RM.Form1).GetMethod("ExecuteUpgradeDB2337", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(New RM.Form1(), Nothing)
        Assert.Equal({"1|APL1|2|3", "2|GONE|0|5"}, SharedTestData.Rows("SELECT LineID, ItemID, Supply, Price FROM [Cross] ORDER BY LineID"))
    End Sub

    ''' <summary>
    ''' A 2.352 database whose Inventory, from before ItemID was its key, lists an item twice: the
    ''' 2.356 step cannot copy it into the keyed table, and the item's rows must not be dropped.
    ''' </summary>
    <Fact>
    Public Sub Upgrade2356_ItemListedTwice_KeepsItsRows()
        SharedTestData.MakePlainDatabase()
        Using cn As New SQLiteConnection("Data Source=" & DbFile)
            cn.Open()
            For Each q In {"UPDATE Setup SET dbver = '2.352'", "INSERT INTO Inventory (ItemID, ItemDescription) VALUES ('A1', 'Apple')",
                             "ALTER TABLE Inventory RENAME TO Keyed", "CREATE TABLE Inventory AS SELECT * FROM Keyed", "DROP TABLE Keyed",
                             "INSERT INTO Inventory SELECT * FROM Inventory"}
                Call New SQLiteCommand(q, cn).ExecuteNonQuery()
            Next
            cn.ChangePassword("rm321")
        End Using
        GetType(RM.Form1).GetMethod("ExecuteUpgradeDB2352", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(New RM.Form1(), Nothing)
        Using cn As New SQLiteConnection("Data Source=" & DbFile & ";Password=rm321")
            cn.Open()
            Assert.Equal(2L, New SQLiteCommand("SELECT COUNT(*) FROM InventoryOld WHERE ItemDescription = 'Apple'", cn).ExecuteScalar())
        End Using
    End Sub

    ''' <summary>
    ''' A database below 2.358 whose DeletedOrders, from before its columns were NOT NULL, holds an
    ''' order cancelled with no employee: RepairDatabase cannot copy it into the new table, says so,
    ''' and the cancelled order must still be in DeletedOrders.
    ''' </summary>
    <Fact>
    Public Sub Repair_DeletedOrderWithoutEmployee_StaysInTheLog()
        SharedTestData.MakeDatabase()
        Using cn As New SQLiteConnection("Data Source=" & DbFile & ";Password=rm321")
            cn.Open()
            For Each q In {"UPDATE Setup SET dbver = '2.3483'", "DROP TABLE DeletedOrders",
                             "CREATE TABLE DeletedOrders (DT datetime DEFAULT current_timestamp, Employee nvarchar(50) DEFAULT 'none', Table1 nvarchar(50) DEFAULT 'none', Item nvarchar(50) DEFAULT 'none', Reason nvarchar(50) DEFAULT 'none')",
                             "INSERT INTO DeletedOrders (Employee, Table1, Item, Reason) VALUES (NULL, 'Invoice#: ', 'Apple', 'changed mind')"}
                Call New SQLiteCommand(q, cn).ExecuteNonQuery()
            Next
        End Using
        Dim main As New RM.Form1()
        Dim shown = SharedTestData.DialogsShownBy(Sub() main.RepairDatabase())
        Assert.Equal({"Database Repair"}, shown)
        Using cn As New SQLiteConnection("Data Source=" & DbFile & ";Password=rm321")
            cn.Open()
            Assert.Equal(1L, New SQLiteCommand("SELECT COUNT(*) FROM DeletedOrders WHERE Item = 'Apple'", cn).ExecuteScalar())
        End Using
    End Sub

End Class
