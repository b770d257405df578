Imports System.Net.Mail
Imports System.Data.SqlClient
Imports Newtonsoft.Json

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ExecuteUpgradeDB235()
        ' Every command below is bound to this connection while it is still closed. Nothing runs
        ' until cn.Open, and a failure to open is the only error in this method that reaches the
        ' caller.
        Dim cn As New SQLite.SQLiteConnection("Data Source=" + dbpath + ";Password=rm321")
        ' Every column is NOT NULL with a default, so the single-column insert below yields a full
        ' row: email, server, port, username and password all 'none', and ssl 0.
        Dim sql1 As String = "CREATE TABLE emailSetup (email text NOT NULL DEFAULT 'none', server text NOT NULL DEFAULT 'none', port text NOT NULL DEFAULT 'none', username text NOT NULL DEFAULT 'none', password text NOT NULL DEFAULT 'none', ssl logical NOT NULL DEFAULT '0')"
        Dim tablecmd1 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql1, cn)
        Dim sql11 As String = "INSERT INTO emailSetup (email) VALUES (@email)"
        Dim tablecmd11 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql11, cn)
        tablecmd11.Parameters.AddWithValue("@email", "none")

        ' Renaming first keeps the old customer rows readable as CustomerOld while a new Customer
        ' table, which adds a Carrier column, is created under the original name.
        Dim sql2 As String = "ALTER TABLE Customer RENAME TO CustomerOld"
        Dim tablecmd2 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql2, cn)
        ' CustomerID is declared integer primary key, so SQLite makes it the rowid. Copied rows
        ' keep their IDs, and a duplicate CustomerID in the old table aborts the whole copy
        ' statement.
        Dim sql22 As String = "CREATE TABLE Customer (FName text NOT NULL DEFAULT 'none', LName text NOT NULL DEFAULT 'none', Home text NOT NULL DEFAULT 'none', SpecialsSent logical NOT NULL DEFAULT '0', CustomerID integer primary key NOT NULL DEFAULT '0', Address text NOT NULL DEFAULT 'none', MI text NOT NULL DEFAULT 'none', City text NOT NULL DEFAULT 'none', State text NOT NULL DEFAULT 'none', Zip text NOT NULL DEFAULT 'none', Country text NOT NULL DEFAULT 'none', cell text NOT NULL DEFAULT 'none', work text NOT NULL DEFAULT 'none', Birthdate text NOT NULL DEFAULT 'none', picture text NOT NULL DEFAULT 'none', email text NOT NULL DEFAULT 'none', comments text NOT NULL DEFAULT 'none', comment2 text NOT NULL DEFAULT 'none', comment3 text NOT NULL DEFAULT 'none', Carrier text NOT NULL DEFAULT 'none')"
        Dim tablecmd22 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql22, cn)
        ' Columns pair by position, and SQLite matches names without regard to case, so Lname and
        ' LName are the same column. Carrier is left out, so a row with CustomerID 7 arrives with
        ' CustomerID 7 and Carrier 'none'.
        Dim sql44 As String = "INSERT INTO Customer (FName, Lname, home, SpecialsSent, customerid, Address, MI, city, State, Zip, Country, Cell, Work, Birthdate, picture, email, comments, comment2, comment3) SELECT FName, Lname, home, SpecialsSent, customerid, Address, MI, city, State, Zip, Country, Cell, Work, Birthdate, picture, email, comments, comment2, comment3 FROM CustomerOld"
        Dim tablecmd44 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql44, cn)
        ' The drop runs only after the copy has succeeded, so the old rows are kept otherwise.
        Dim sql22b As String = "DROP TABLE CustomerOld"
        Dim tablecmd22b As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql22b, cn)

        ' There is no WHERE clause, so dbver is overwritten on every Setup row, and the value is
        ' sent as text.
        Dim sql6 As String = "UPDATE Setup SET dbver = @dbver"
        Dim tablecmd6 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql6, cn)
        tablecmd6.Parameters.AddWithValue("@dbver", "2.352")
        ' No transaction is opened, so SQLite commits each statement on its own and a later
        ' failure never undoes an earlier step.
        cn.Open()

        ' Steps run in this order: create and seed emailSetup, then rename, create, copy and drop
        ' for Customer, then the version stamp.
        Try
            tablecmd1.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        ' If emailSetup already existed, the create above failed silently, but this insert still
        ' runs and adds one more 'none' row.
        Try
            tablecmd11.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            ' If this rename fails, Customer still exists, so the create below also fails and
            ' Customer keeps its old columns.
            tablecmd2.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            tablecmd22.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Dim customerCopied As Boolean = False
        Try
            tablecmd44.ExecuteNonQuery()
            customerCopied = True
        Catch ex As Exception

        End Try


        Try
            If customerCopied Then tablecmd22b.ExecuteNonQuery()
        Catch ex As Exception
        End Try


        Try
            ' This runs only after the Customer copy succeeded, so dbver reads 2.352 only on a
            ' database whose Customer rebuild finished.
            If customerCopied Then tablecmd6.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' This is reached whenever cn.Open succeeded, since every later error is caught.
        cn.Close()
    End Sub
    ''' <summary>
    ''' Runs the same statements in the same order as ExecuteUpgradeDB235, but targets RM.db3 in the
    ''' application's startup folder instead of dbpath. A change to this upgrade step has to be made
    ''' in both methods.
    ''' </summary>
    Private Sub ExecuteUpgradeDB235Local()
        Dim cn As New SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=" + "rm321")
        Dim sql1 As String = "CREATE TABLE emailSetup (email text NOT NULL DEFAULT 'none', server text NOT NULL DEFAULT 'none', port text NOT NULL DEFAULT 'none', username text NOT NULL DEFAULT 'none', password text NOT NULL DEFAULT 'none', ssl logical NOT NULL DEFAULT '0')"
        Dim tablecmd1 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql1, cn)
        Dim sql11 As String = "INSERT INTO emailSetup (email) VALUES (@email)"
        Dim tablecmd11 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql11, cn)
        tablecmd11.Parameters.AddWithValue("@email", "none")

        Dim sql2 As String = "ALTER TABLE Customer RENAME TO CustomerOld"
        Dim tablecmd2 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql2, cn)
        Dim sql22 As String = "CREATE TABLE Customer (FName text NOT NULL DEFAULT 'none', LName text NOT NULL DEFAULT 'none', Home text NOT NULL DEFAULT 'none', SpecialsSent logical NOT NULL DEFAULT '0', CustomerID integer primary key NOT NULL DEFAULT '0', Address text NOT NULL DEFAULT 'none', MI text NOT NULL DEFAULT 'none', City text NOT NULL DEFAULT 'none', State text NOT NULL DEFAULT 'none', Zip text NOT NULL DEFAULT 'none', Country text NOT NULL DEFAULT 'none', cell text NOT NULL DEFAULT 'none', work text NOT NULL DEFAULT 'none', Birthdate text NOT NULL DEFAULT 'none', picture text NOT NULL DEFAULT 'none', email text NOT NULL DEFAULT 'none', comments text NOT NULL DEFAULT 'none', comment2 text NOT NULL DEFAULT 'none', comment3 text NOT NULL DEFAULT 'none', Carrier text NOT NULL DEFAULT 'none')"
        Dim tablecmd22 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql22, cn)
        Dim sql44 As String = "INSERT INTO Customer (FName, Lname, home, SpecialsSent, customerid, Address, MI, city, State, Zip, Country, Cell, Work, Birthdate, picture, email, comments, comment2, comment3) SELECT FName, Lname, home, SpecialsSent, customerid, Address, MI, city, State, Zip, Country, Cell, Work, Birthdate, picture, email, comments, comment2, comment3 FROM CustomerOld"
        Dim tablecmd44 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql44, cn)
        Dim sql22b As String = "DROP TABLE CustomerOld"
        Dim tablecmd22b As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql22b, cn)

        Dim sql6 As String = "UPDATE Setup SET dbver = @dbver"
        Dim tablecmd6 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql6, cn)
        tablecmd6.Parameters.AddWithValue("@dbver", "2.352")
        ' As in the other method, nothing is executed before this Open, and no transaction groups
        ' the steps.
        cn.Open()

        Try
            tablecmd1.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            tablecmd11.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            tablecmd2.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            tablecmd22.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Dim customerCopied As Boolean = False
        Try
            ' If this copy fails, Customer stays empty, and the drop below is skipped so
            ' CustomerOld keeps its rows.
            tablecmd44.ExecuteNonQuery()
            customerCopied = True
        Catch ex As Exception

        End Try


        Try
            If customerCopied Then tablecmd22b.ExecuteNonQuery()
        Catch ex As Exception
        End Try


        Try
            ' This stamps 2.352 no matter which earlier steps succeeded.
            tablecmd6.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        cn.Close()
    End Sub

    Private Sub ExecuteUpgradeDB2352()
        ' Opens the database at dbpath, like ExecuteUpgradeDB235.
        Dim cn As New SQLite.SQLiteConnection("Data Source=" + dbpath + ";Password=" + "rm321")
        ' AutomatedSales and the three tables after it share only a SaleName text column. No key
        ' links them, so any matching of rows by SaleName is left to the code that reads them.
        Dim sql As String = "CREATE TABLE AutomatedSales (SaleName text NOT NULL DEFAULT 'none', " _
                    + "BuyQty real NOT NULL DEFAULT '0', " _
                    + "GetPercentageOff  real NOT NULL DEFAULT '0')"
        Dim tablecmd As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql, cn)

        Dim sql1 As String = "CREATE TABLE AutomatedSalesDate (SaleName text NOT NULL DEFAULT 'none', SaleDate text NOT NULL DEFAULT 'none')"
        Dim tablecmd1 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql1, cn)

        Dim sql2 As String = "CREATE TABLE AutomatedSalesTime (SaleName text NOT NULL DEFAULT 'none', SaleTime text NOT NULL DEFAULT 'none')"
        Dim tablecmd2 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql2, cn)

        Dim sql21 As String = "CREATE TABLE AutomatedSalesDay (SaleName text NOT NULL DEFAULT 'none', SaleDay text NOT NULL DEFAULT 'none')"
        Dim tablecmd21 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql21, cn)

        ' Inventory is rebuilt with the same rename, create, copy, drop sequence used for
        ' Customer.
        Dim sql3 As String = "ALTER TABLE Inventory RENAME TO InventoryOld"
        Dim tablecmd3 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql3, cn)
        ' ItemID is a text primary key, so a duplicate ItemID in InventoryOld aborts the whole
        ' copy. The CURRENT_TIMESTAMP and dtq defaults apply only to rows inserted later, because
        ' the copy supplies both columns.
        Dim sql33 As String = "CREATE TABLE Inventory (ItemID text NOT NULL DEFAULT 'none', ItemDescription text NOT NULL DEFAULT 'none', SupplyPrice real NOT NULL DEFAULT '0', DateSupplied datetime NOT NULL DEFAULT CURRENT_TIMESTAMP, Class text NOT NULL DEFAULT 'none', InvoicePath text NULL DEFAULT 'none', SupplierID text NULL DEFAULT 'none', Lsa logical NOT NULL DEFAULT '0', lsan real NOT NULL DEFAULT '0', markup real NOT NULL DEFAULT '0', comm real NOT NULL DEFAULT '0', Stock real NOT NULL DEFAULT '0', dtq logical NOT NULL DEFAULT 1, Weighed logical NOT NULL DEFAULT '0', AutomatedSale text NOT NULL DEFAULT 'none', PRIMARY KEY('ItemID'))"
        Dim tablecmd33 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql33, cn)
        ' AutomatedSale is not in either column list, so every existing item gets AutomatedSale
        ' 'none'.
        Dim sql55 As String = "INSERT INTO Inventory (ItemID, ItemDescription, SupplyPrice, DateSupplied, Class, InvoicePath, SupplierID, Lsa, lsan, markup, comm, Stock, dtq, Weighed) SELECT ItemID, ItemDescription, SupplyPrice, DateSupplied, Class, InvoicePath, SupplierID, Lsa, lsan, markup, comm, Stock, dtq, Weighed FROM InventoryOld"
        Dim tablecmd55 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql55, cn)
        Dim sql3b As String = "DROP TABLE InventoryOld"
        Dim tablecmd3b As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql3b, cn)

        ' Setup is rebuilt the same way, which gives it the email, securityquestion and
        ' securityanswer columns.
        Dim sql4 As String = "ALTER TABLE Setup RENAME TO SetupOld"
        Dim tablecmd4 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql4, cn)
        ' DBver defaults to '2.341' here, but the copy brings the old DBver across and the final
        ' update overwrites it. The default therefore matters only for rows added later.
        Dim sql44 As String = "CREATE TABLE Setup (Pass text NOT NULL DEFAULT 0, CompanyName text NOT NULL DEFAULT 'Your Company Name Goes Here', CompanyPhone text NOT NULL DEFAULT '(000) 000-0000', CompanyAddress text NOT NULL DEFAULT 'Your Companys Address Goes Here', DatabasePath text NOT NULL DEFAULT 'none', ManagerPass text NOT NULL DEFAULT '123', register text NULL DEFAULT 1, location text NULL DEFAULT NY, Printer logical NOT NULL DEFAULT 1, CustInfo logical NOT NULL DEFAULT 1, Barcode integer NULL DEFAULT 13, endmsg text NOT NULL DEFAULT 'Thank you!', endmsg2 text NOT NULL DEFAULT 'Come Again!', endmsg3 text NOT NULL DEFAULT 'We appreciate your business!', curency text NOT NULL DEFAULT 'United States of America - Dollars - $', printeroff logical NOT NULL DEFAULT '0', logo text NOT NULL DEFAULT none, Drawer text NOT NULL DEFAULT none, CashDrawerString text NOT NULL DEFAULT none, BarcodeFont text NOT NULL DEFAULT '10/10/11/1/1/5160', tax1 text NOT NULL DEFAULT 'Tax', tax2 text NOT NULL DEFAULT none, InvNum integer NOT NULL DEFAULT 0, Language text NOT NULL DEFAULT English, CustNum integer NOT NULL DEFAULT 0, ReceiptPrinter text NULL DEFAULT none, ReportsPrinter text NULL DEFAULT none, BarcodePrinter text NULL DEFAULT none, KitchenPrinter text NOT NULL DEFAULT none, BarPrinter text NOT NULL DEFAULT none, bDayNote logical NOT NULL DEFAULT 0, bDayNoteDays integer NOT NULL DEFAULT 14, Ver text NOT NULL DEFAULT 2, HorizontalReceiptMargin integer NOT NULL DEFAULT 0, Decimals integer NOT NULL DEFAULT 2, PolePORT text NOT NULL DEFAULT none, PoleChars integer NOT NULL DEFAULT 20, CCProcessing text NOT NULL DEFAULT 'none', ScalePORT text NOT NULL DEFAULT 'none', AutoComplete logical NOT NULL DEFAULT 1, TaxCodependent logical NOT NULL DEFAULT 0, backup1 text NOT NULL DEFAULT 'C:\', ModemPort text NOT NULL DEFAULT 'none', ModemATCommand1 text NOT NULL DEFAULT 'none', ModemAtCommand2 text NOT NULL DEFAULT 'none', BlackListChecked text NOT NULL DEFAULT '1/1/11', NetworkingMode text NOT NULL DEFAULT 'Sqlite', DBHost text NOT NULL DEFAULT 'none', DBName text NOT NULL DEFAULT 'none', DBPort text NOT NULL DEFAULT 'none', DBUser text NOT NULL DEFAULT 'none', DBPassword text NOT NULL DEFAULT 'none', email text NOT NULL DEFAULT 'none', securityquestion text NOT NULL DEFAULT 'none', securityanswer text NOT NULL DEFAULT 'none', DBver text NOT NULL DEFAULT '2.341')"
        Dim tablecmd44 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql44, cn)
        ' email, securityquestion and securityanswer appear in neither list, so every copied row
        ' gets 'none' for them. If SetupOld lacks any listed column, the SELECT fails and nothing
        ' is copied.
        Dim sql444 As String = "INSERT INTO Setup (Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2,BlackListChecked, NetworkingMode, DBHost, DBName, DBPort, DBUser, DBPassword, DBver) SELECT Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2,BlackListChecked, NetworkingMode, DBHost, DBName, DBPort, DBUser, DBPassword, DBver FROM SetupOld"
        Dim tablecmd444 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql444, cn)
        Dim sql4b As String = "DROP TABLE SetupOld"
        Dim tablecmd4b As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql4b, cn)

        ' Without a WHERE clause, both assignments hit every Setup row: dbver becomes '2.356' and
        ' Pass becomes the text '0', replacing the value copied from SetupOld.
        Dim sql6 As String = "UPDATE Setup SET dbver = @dbver, pass = '0'"
        Dim tablecmd6 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql6, cn)
        tablecmd6.Parameters.AddWithValue("@dbver", "2.356")
        cn.Open()

        ' Order: the four automated-sale tables first, then rename, create, copy and drop for
        ' Inventory, then the same for Setup, then the version stamp.
        Try
            tablecmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            tablecmd1.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            tablecmd2.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            tablecmd21.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' If this rename fails, Inventory still exists, so the create below fails and
            ' Inventory keeps its old columns without AutomatedSale.
            tablecmd3.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            tablecmd33.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Dim inventoryCopied As Boolean = False
        Try
            tablecmd55.ExecuteNonQuery()
            inventoryCopied = True
        Catch ex As Exception

        End Try
        Try
            ' Like the Customer drop, this removes InventoryOld only when the copy above succeeded.
            If inventoryCopied Then tablecmd3b.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            tablecmd4.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            tablecmd44.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Dim setupCopied As Boolean = False
        Try
            ' Pass is among the copied columns, so its old value sits in the new table only until
            ' the final update resets it.
            tablecmd444.ExecuteNonQuery()
            setupCopied = True
        Catch ex As Exception

        End Try
        Try
            If setupCopied Then tablecmd4b.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        Try
            ' This runs last so the version and Pass reset land on the rebuilt Setup. If the Setup
            ' rename failed, they still apply to the original Setup table.
            tablecmd6.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Closes the one connection that every command used. The commands themselves are never
        ' disposed on their own.
        cn.Close()
    End Sub
End Class
