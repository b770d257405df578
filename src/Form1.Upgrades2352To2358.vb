Imports cipeinet.Net
Imports cipeinet.Utils
Imports System.Net.Mail
Imports System.IO.Ports
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports System.Management
Imports cipeinet.Printing
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports Microsoft.Office.Interop
Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upgrades the local database by adding the four AutomatedSales tables, rebuilding Inventory
    ''' with an AutomatedSale column and Setup with email and security columns, and finally stamping
    ''' version 2.356.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2352Local()
        ' The file location is fixed to the application's startup folder, so this method ignores
        ' dbpath entirely.
        Dim mcon As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        ' The AutomatedSales tables declare no key, so nothing stops two rows with the same
        ' SaleName.
        Dim createAutomatedSales As New SQLite.SQLiteCommand("CREATE TABLE AutomatedSales (SaleName text NOT NULL DEFAULT 'none', BuyQty real NOT NULL DEFAULT '0', GetPercentageOff  real NOT NULL DEFAULT '0')", mcon)
        Dim createAutomatedSalesDate As New SQLite.SQLiteCommand("CREATE TABLE AutomatedSalesDate (SaleName text NOT NULL DEFAULT 'none', SaleDate text NOT NULL DEFAULT 'none')", mcon)
        Dim createAutomatedSalesTime As New SQLite.SQLiteCommand("CREATE TABLE AutomatedSalesTime (SaleName text NOT NULL DEFAULT 'none', SaleTime text NOT NULL DEFAULT 'none')", mcon)
        Dim createAutomatedSalesDay As New SQLite.SQLiteCommand("CREATE TABLE AutomatedSalesDay (SaleName text NOT NULL DEFAULT 'none', SaleDay text NOT NULL DEFAULT 'none')", mcon)
        ' Renaming first frees the name Inventory so the new layout can be created under it while
        ' the old rows survive in InventoryOld for the copy.
        Dim renameInventoryTable As New SQLite.SQLiteCommand("ALTER TABLE Inventory RENAME TO InventoryOld", mcon)
        ' Column types such as logical and datetime contain none of SQLite's type keywords, so
        ' those columns get NUMERIC affinity and a quoted default like '0' is stored as the number
        ' 0.
        Dim createNewInventory As New SQLite.SQLiteCommand("CREATE TABLE Inventory (ItemID text NOT NULL DEFAULT 'none', ItemDescription text NOT NULL DEFAULT 'none', SupplyPrice real NOT NULL DEFAULT '0', DateSupplied datetime NOT NULL DEFAULT CURRENT_TIMESTAMP, Class text NOT NULL DEFAULT 'none', InvoicePath text NULL DEFAULT 'none', SupplierID text NULL DEFAULT 'none', Lsa logical NOT NULL DEFAULT '0', lsan real NOT NULL DEFAULT '0', markup real NOT NULL DEFAULT '0', comm real NOT NULL DEFAULT '0', Stock real NOT NULL DEFAULT '0', dtq logical NOT NULL DEFAULT 1, Weighed logical NOT NULL DEFAULT '0', AutomatedSale text NOT NULL DEFAULT 'none', PRIMARY KEY('ItemID'))", mcon)
        ' AutomatedSale is left out of both column lists, so every copied item gets 'none' there.
        ' Because the new table keys on ItemID, the copy only succeeds if ItemID is unique in the
        ' old table, and every listed column must exist in InventoryOld.
        Dim populateNewInventory As New SQLite.SQLiteCommand("INSERT INTO Inventory (ItemID, ItemDescription, SupplyPrice, DateSupplied, Class, InvoicePath, SupplierID, Lsa, lsan, markup, comm, Stock, dtq, Weighed) SELECT ItemID, ItemDescription, SupplyPrice, DateSupplied, Class, InvoicePath, SupplierID, Lsa, lsan, markup, comm, Stock, dtq, Weighed FROM InventoryOld", mcon)
        ' Runs only after the copy, so the old rows exist until they have been read into the new
        ' table.
        Dim dropOldInventory As New SQLite.SQLiteCommand("DROP TABLE InventoryOld", mcon)

        Dim renameSetupTable As New SQLite.SQLiteCommand("ALTER TABLE Setup RENAME TO SetupOld", mcon)
        ' Matches the previous Setup layout but adds email, securityquestion and securityanswer at
        ' the end.
        Dim createNewSetup As New SQLite.SQLiteCommand("CREATE TABLE Setup (Pass text NOT NULL DEFAULT 0, CompanyName text NOT NULL DEFAULT 'Your Company Name Goes Here', CompanyPhone text NOT NULL DEFAULT '(000) 000-0000', CompanyAddress text NOT NULL DEFAULT 'Your Companys Address Goes Here', DatabasePath text NOT NULL DEFAULT 'none', ManagerPass text NOT NULL DEFAULT '123', register text NULL DEFAULT 1, location text NULL DEFAULT NY, Printer logical NOT NULL DEFAULT 1, CustInfo logical NOT NULL DEFAULT 1, Barcode integer NULL DEFAULT 13, endmsg text NOT NULL DEFAULT 'Thank you!', endmsg2 text NOT NULL DEFAULT 'Come Again!', endmsg3 text NOT NULL DEFAULT 'We appreciate your business!', curency text NOT NULL DEFAULT 'United States of America - Dollars - $', printeroff logical NOT NULL DEFAULT '0', logo text NOT NULL DEFAULT none, Drawer text NOT NULL DEFAULT none, CashDrawerString text NOT NULL DEFAULT none, BarcodeFont text NOT NULL DEFAULT '10/10/11/1/1/5160', tax1 text NOT NULL DEFAULT 'Tax', tax2 text NOT NULL DEFAULT none, InvNum integer NOT NULL DEFAULT 0, Language text NOT NULL DEFAULT English, CustNum integer NOT NULL DEFAULT 0, ReceiptPrinter text NULL DEFAULT none, ReportsPrinter text NULL DEFAULT none, BarcodePrinter text NULL DEFAULT none, KitchenPrinter text NOT NULL DEFAULT none, BarPrinter text NOT NULL DEFAULT none, bDayNote logical NOT NULL DEFAULT 0, bDayNoteDays integer NOT NULL DEFAULT 14, Ver text NOT NULL DEFAULT 2, HorizontalReceiptMargin integer NOT NULL DEFAULT 0, Decimals integer NOT NULL DEFAULT 2, PolePORT text NOT NULL DEFAULT none, PoleChars integer NOT NULL DEFAULT 20, CCProcessing text NOT NULL DEFAULT 'none', ScalePORT text NOT NULL DEFAULT 'none', AutoComplete logical NOT NULL DEFAULT 1, TaxCodependent logical NOT NULL DEFAULT 0, backup1 text NOT NULL DEFAULT 'C:\', ModemPort text NOT NULL DEFAULT 'none', ModemATCommand1 text NOT NULL DEFAULT 'none', ModemAtCommand2 text NOT NULL DEFAULT 'none', BlackListChecked text NOT NULL DEFAULT '1/1/11', NetworkingMode text NOT NULL DEFAULT 'Sqlite', DBHost text NOT NULL DEFAULT 'none', DBName text NOT NULL DEFAULT 'none', DBPort text NOT NULL DEFAULT 'none', DBUser text NOT NULL DEFAULT 'none', DBPassword text NOT NULL DEFAULT 'none', email text NOT NULL DEFAULT 'none', securityquestion text NOT NULL DEFAULT 'none', securityanswer text NOT NULL DEFAULT 'none', DBver text NOT NULL DEFAULT '2.341')", mcon)
        ' The three new columns are absent from the copy, so each copied row gets 'none' in them.
        ' DBver is copied from the old row here and then overwritten by updateVer.
        Dim populateSetup As New SQLite.SQLiteCommand("INSERT INTO Setup (Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2,BlackListChecked, NetworkingMode, DBHost, DBName, DBPort, DBUser, DBPassword, DBver) SELECT Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2,BlackListChecked, NetworkingMode, DBHost, DBName, DBPort, DBUser, DBPassword, DBver FROM SetupOld", mcon)
        Dim dropOldSetup As New SQLite.SQLiteCommand("DROP TABLE SetupOld", mcon)
        ' No WHERE clause, so every row in Setup gets the new version and has Pass reset to '0'.
        Dim updateVer As New SQLite.SQLiteCommand("UPDATE Setup SET dbver = @dbver, pass = '0'", mcon)
        updateVer.Parameters.AddWithValue("@dbver", "2.356")
        ' Open is outside any Try, so a missing or unreadable file throws to the caller before any
        ' statement runs.
        mcon.Open()
        ' Each statement has its own empty Catch, so a failure such as a table that already exists
        ' from an earlier run is skipped and the next step still runs.
        Try
            createAutomatedSales.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createAutomatedSalesDate.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createAutomatedSalesTime.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createAutomatedSalesDay.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            ' Must run before createNewInventory, because that CREATE fails while a table named
            ' Inventory still exists.
            renameInventoryTable.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createNewInventory.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Dim inventoryCopied As Boolean = False
        Try
            ' Must come after the new table exists and before InventoryOld is dropped, since it
            ' reads from one and writes to the other.
            populateNewInventory.ExecuteNonQuery()
            inventoryCopied = True
        Catch ex As Exception
        End Try
        If inventoryCopied Then
            Try
                dropOldInventory.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If
        Try
            ' The Setup rebuild follows the Inventory one. The two touch different tables, so
            ' their relative order does not change the result.
            renameSetupTable.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createNewSetup.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Dim setupCopied As Boolean = False
        Try
            populateSetup.ExecuteNonQuery()
            setupCopied = True
        Catch ex As Exception
        End Try
        Try
            If setupCopied Then dropOldSetup.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            ' Runs last, after the new Setup table holds the copied rows, and runs whether or not
            ' the earlier steps succeeded.
            updateVer.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' Every statement catches its own exceptions, so Close is reached whenever Open succeeded.
        mcon.Close()
    End Sub
    ''' <summary>
    ''' Upgrades the database at dbpath by rebuilding Setup6 and CashBalance, adding
    ''' RecipeDeductions and stamping version 2.357. It uses the same ordered rename, create, copy
    ''' and drop steps as the other upgrades.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2353()
        ' The file path comes from dbpath, set elsewhere in the form. It is joined into the
        ' connection string as is.
        Dim mcon As New SQLite.SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
        Dim renameSetupTable As New SQLite.SQLiteCommand("ALTER TABLE Setup6 RENAME TO Setup6Old", mcon)
        ' Adds WaiterCopy and CompressReceipt to Setup6, both defaulting to 1 in this method.
        Dim createNewSetup As New SQLite.SQLiteCommand("CREATE TABLE Setup6 (DateFormat text NOT NULL DEFAULT 'none',  PostTaxInsertion logical NOT NULL DEFAULT 0,  ReceiptFontName text NOT NULL DEFAULT 'none',  ReceiptFontSize real NOT NULL DEFAULT '0',  ReceiptLogo logical NOT NULL DEFAULT 0,  ReceiptBarcode logical NOT NULL DEFAULT 0,  ReceiptCustomerName logical NOT NULL DEFAULT 0,  ReceiptCustomerAddress logical NOT NULL DEFAULT 0,  ReceiptCustomerPhone logical NOT NULL DEFAULT 0,  WaiterCopy logical NOT NULL DEFAULT 1,  KitchenBarFontName text NOT NULL DEFAULT 'none',  KitchenBarFontSize real NOT NULL DEFAULT '0',  CompressReceipt logical NOT NULL DEFAULT 1)", mcon)
        ' KitchenBarFontName and KitchenBarFontSize are filled from the old ReceiptFontName and
        ' ReceiptFontSize. For example, an old row with ReceiptFontSize 9 comes out with
        ' KitchenBarFontSize 9, while WaiterCopy and CompressReceipt take their defaults.
        Dim populateSetup As New SQLite.SQLiteCommand("INSERT INTO Setup6 (DateFormat, PostTaxInsertion, ReceiptFontName, ReceiptFontSize, ReceiptLogo, ReceiptBarcode, ReceiptCustomerName, ReceiptCustomerAddress,  ReceiptCustomerPhone, KitchenBarFontName, KitchenBarFontSize) SELECT DateFormat, PostTaxInsertion, ReceiptFontName, ReceiptFontSize, ReceiptLogo, ReceiptBarcode, ReceiptCustomerName, ReceiptCustomerAddress,  ReceiptCustomerPhone, ReceiptFontName, ReceiptFontSize FROM Setup6Old", mcon)
        Dim dropOldSetup As New SQLite.SQLiteCommand("DROP TABLE Setup6Old", mcon)

        Dim renameCashBalanceTable As New SQLite.SQLiteCommand("ALTER TABLE CashBalance RENAME TO CashBalanceOld", mcon)
        ' Every denomination column is text, so any arithmetic on these values happens after
        ' reading them. BalanceDate and BalanceAmount are new in this layout.
        Dim createNewCashbalance As New SQLite.SQLiteCommand("CREATE TABLE CashBalance (coin1 text NOT NULL DEFAULT '0', coin2 text NOT NULL DEFAULT '0', coin3 text NOT NULL DEFAULT '0', coin4 text NOT NULL DEFAULT '0', coin5 text NOT NULL DEFAULT '0', coin6 text NOT NULL DEFAULT '1', coin7 text NOT NULL DEFAULT '0', coin8 text NOT NULL DEFAULT '0', coin9 text NOT NULL DEFAULT '0', coin10 text NOT NULL DEFAULT '0', bill1 text NOT NULL DEFAULT '1', bill2 text NOT NULL DEFAULT '2', bill3 text NOT NULL DEFAULT '5', bill4 text NOT NULL DEFAULT '10', bill5 text NOT NULL DEFAULT '20', bill6 text NOT NULL DEFAULT '50', bill7 text NOT NULL DEFAULT '100', bill8 text NOT NULL DEFAULT '0', bill9 text NOT NULL DEFAULT '0', bill10 text NOT NULL DEFAULT '0', BalanceDate text NOT NULL DEFAULT '01/01/2001', BalanceAmount text NOT NULL DEFAULT '0.00')", mcon)
        ' Copies the twenty coin and bill columns. BalanceDate and BalanceAmount are not listed,
        ' so each copied row gets their declared defaults.
        Dim populateNewCashbalance As New SQLite.SQLiteCommand("INSERT INTO CashBalance (coin1, coin2, coin3, coin4, coin5, coin6, coin7, coin8, coin9, coin10, bill1, bill2, bill3, bill4, bill5, bill6, bill7, bill8, bill9,  bill10) SELECT coin1, coin2, coin3, coin4, coin5, coin6, coin7, coin8, coin9, coin10, bill1, bill2, bill3, bill4, bill5, bill6, bill7, bill8, bill9,  bill10 FROM CashBalanceOld", mcon)
        Dim dropOldCashbalance As New SQLite.SQLiteCommand("DROP TABLE CashBalanceOld", mcon)
        ' Declares no key, so the same MainItem and RecipeIngredient pair can appear in more than
        ' one row.
        Dim createRecipeDeduct As New SQLite.SQLiteCommand("CREATE TABLE RecipeDeductions (MainItem text NOT NULL DEFAULT 'none', RecipeIngredient text NOT NULL DEFAULT 'none', Qty real NOT NULL DEFAULT '0')", mcon)
        ' Writes to Setup, not Setup6, so the version stamp does not depend on whether the Setup6
        ' rebuild succeeded.
        Dim updateVer As New SQLite.SQLiteCommand("UPDATE Setup SET dbver = @dbver, pass = '0'", mcon)
        updateVer.Parameters.AddWithValue("@dbver", "2.357")
        mcon.Open()
        ' Setup6 is handled in full before CashBalance. Within each group, the rename must come
        ' before the create because the create reuses the original table name.
        Try
            renameSetupTable.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createNewSetup.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Dim setupCopied As Boolean = False
        Try
            populateSetup.ExecuteNonQuery()
            setupCopied = True
        Catch ex As Exception
        End Try
        Try
            If setupCopied Then dropOldSetup.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            ' The CashBalance steps use their own temporary name, CashBalanceOld, so they do not
            ' clash with the Setup6 rebuild that just ran.
            renameCashBalanceTable.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createNewCashbalance.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Dim cashBalanceCopied As Boolean = False
        Try
            populateNewCashbalance.ExecuteNonQuery()
            cashBalanceCopied = True
        Catch ex As Exception
        End Try
        Try
            If cashBalanceCopied Then dropOldCashbalance.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            ' Created after the rebuilds. If the table already exists the CREATE fails and is
            ' skipped.
            createRecipeDeduct.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            ' Stamps 2.357 even if some earlier steps were skipped by their Catch blocks.
            updateVer.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        mcon.Close()
    End Sub

    ''' <summary>
    ''' Same steps as ExecuteUpgradeDB2353, but always on RM.db3 in the startup folder. The rebuilt
    ''' Setup6 here gives CompressReceipt a default of 0 instead of 1.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2353Local()
        Dim mcon As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        Dim renameSetupTable As New SQLite.SQLiteCommand("ALTER TABLE Setup6 RENAME TO Setup6Old", mcon)
        ' CompressReceipt defaults to 0 here, so rows copied by this method get 0 where the dbpath
        ' variant gives 1.
        Dim createNewSetup As New SQLite.SQLiteCommand("CREATE TABLE Setup6 (DateFormat text NOT NULL DEFAULT 'none',  PostTaxInsertion logical NOT NULL DEFAULT 0,  ReceiptFontName text NOT NULL DEFAULT 'none',  ReceiptFontSize real NOT NULL DEFAULT '0',  ReceiptLogo logical NOT NULL DEFAULT 0,  ReceiptBarcode logical NOT NULL DEFAULT 0,  ReceiptCustomerName logical NOT NULL DEFAULT 0,  ReceiptCustomerAddress logical NOT NULL DEFAULT 0,  ReceiptCustomerPhone logical NOT NULL DEFAULT 0,  WaiterCopy logical NOT NULL DEFAULT 1,  KitchenBarFontName text NOT NULL DEFAULT 'none',  KitchenBarFontSize real NOT NULL DEFAULT '0',  CompressReceipt logical NOT NULL DEFAULT 0)", mcon)
        Dim populateSetup As New SQLite.SQLiteCommand("INSERT INTO Setup6 (DateFormat, PostTaxInsertion, ReceiptFontName, ReceiptFontSize, ReceiptLogo, ReceiptBarcode, ReceiptCustomerName, ReceiptCustomerAddress,  ReceiptCustomerPhone, KitchenBarFontName, KitchenBarFontSize) SELECT DateFormat, PostTaxInsertion, ReceiptFontName, ReceiptFontSize, ReceiptLogo, ReceiptBarcode, ReceiptCustomerName, ReceiptCustomerAddress,  ReceiptCustomerPhone, ReceiptFontName, ReceiptFontSize FROM Setup6Old", mcon)
        Dim dropOldSetup As New SQLite.SQLiteCommand("DROP TABLE Setup6Old", mcon)

        Dim renameCashBalanceTable As New SQLite.SQLiteCommand("ALTER TABLE CashBalance RENAME TO CashBalanceOld", mcon)
        Dim createNewCashbalance As New SQLite.SQLiteCommand("CREATE TABLE CashBalance (coin1 text NOT NULL DEFAULT '0', coin2 text NOT NULL DEFAULT '0', coin3 text NOT NULL DEFAULT '0', coin4 text NOT NULL DEFAULT '0', coin5 text NOT NULL DEFAULT '0', coin6 text NOT NULL DEFAULT '1', coin7 text NOT NULL DEFAULT '0', coin8 text NOT NULL DEFAULT '0', coin9 text NOT NULL DEFAULT '0', coin10 text NOT NULL DEFAULT '0', bill1 text NOT NULL DEFAULT '1', bill2 text NOT NULL DEFAULT '2', bill3 text NOT NULL DEFAULT '5', bill4 text NOT NULL DEFAULT '10', bill5 text NOT NULL DEFAULT '20', bill6 text NOT NULL DEFAULT '50', bill7 text NOT NULL DEFAULT '100', bill8 text NOT NULL DEFAULT '0', bill9 text NOT NULL DEFAULT '0', bill10 text NOT NULL DEFAULT '0', BalanceDate text NOT NULL DEFAULT '01/01/2001', BalanceAmount text NOT NULL DEFAULT '0.00')", mcon)
        Dim populateNewCashbalance As New SQLite.SQLiteCommand("INSERT INTO CashBalance (coin1, coin2, coin3, coin4, coin5, coin6, coin7, coin8, coin9, coin10, bill1, bill2, bill3, bill4, bill5, bill6, bill7, bill8, bill9,  bill10) SELECT coin1, coin2, coin3, coin4, coin5, coin6, coin7, coin8, coin9, coin10, bill1, bill2, bill3, bill4, bill5, bill6, bill7, bill8, bill9,  bill10 FROM CashBalanceOld", mcon)
        Dim dropOldCashbalance As New SQLite.SQLiteCommand("DROP TABLE CashBalanceOld", mcon)
        Dim createRecipeDeduct As New SQLite.SQLiteCommand("CREATE TABLE RecipeDeductions (MainItem text NOT NULL DEFAULT 'none', RecipeIngredient text NOT NULL DEFAULT 'none', Qty real NOT NULL DEFAULT '0')", mcon)
        ' Writes the same version string as the dbpath variant, so both paths end in the same
        ' recorded state.
        Dim updateVer As New SQLite.SQLiteCommand("UPDATE Setup SET dbver = @dbver, pass = '0'", mcon)
        updateVer.Parameters.AddWithValue("@dbver", "2.357")
        mcon.Open()
        Try
            renameSetupTable.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createNewSetup.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Dim setupCopied As Boolean = False
        Try
            populateSetup.ExecuteNonQuery()
            setupCopied = True
        Catch ex As Exception
        End Try
        Try
            If setupCopied Then dropOldSetup.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            renameCashBalanceTable.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createNewCashbalance.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Dim cashBalanceCopied As Boolean = False
        Try
            ' Uses the same column list as the dbpath variant, so BalanceDate and BalanceAmount
            ' again take their defaults.
            populateNewCashbalance.ExecuteNonQuery()
            cashBalanceCopied = True
        Catch ex As Exception
        End Try
        Try
            If cashBalanceCopied Then dropOldCashbalance.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            createRecipeDeduct.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            updateVer.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' Reached after every step, because none of the statements can throw past its own Try.
        mcon.Close()
    End Sub

    ''' <summary>
    ''' Adds the KYC customer-record table to the database at dbpath and stamps version 2.3581. No
    ''' existing table is rebuilt.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2358()
        Dim mcon As New SQLite.SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
        ' Email is UNIQUE, so a second row with an email already present is rejected. Rows with a
        ' NULL Email are not limited by this, since SQLite treats NULLs as distinct.
        ' NumberOfInvoices starts at 0 when it is not given.
        Dim createKYC As New SQLite.SQLiteCommand("CREATE TABLE KYC (FirstName VARCHAR(100),LastName VARCHAR(100),CreatedDate DATE,ReportedDate DATE,BusinessName VARCHAR(150),Email VARCHAR(150) UNIQUE,PhoneNumber VARCHAR(20),NumberOfInvoices INT DEFAULT 0,FirstInvoiceDate DATE,LastInvoiceDate DATE)", mcon)
        Dim updateVer As New SQLite.SQLiteCommand("UPDATE Setup SET dbver = @dbver, pass = '0'", mcon)
        ' The version is passed as a string parameter, so the exact text 2.3581 is stored, not a
        ' rounded number.
        updateVer.Parameters.AddWithValue("@dbver", "2.3581")
        mcon.Open()
        ' If KYC already exists the CREATE fails and is skipped, so running this method twice only
        ' writes the version again.
        Try
            createKYC.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        Try
            ' Every Setup row gets the new version and a Pass of '0', whether or not the KYC table
            ' was created.
            updateVer.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        mcon.Close()
    End Sub
    ''' <summary>
    ''' Same steps as ExecuteUpgradeDB2358, but always on RM.db3 in the application's startup
    ''' folder.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2358Local()
        Dim mcon As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        Dim createKYC As New SQLite.SQLiteCommand("CREATE TABLE KYC (FirstName VARCHAR(100),LastName VARCHAR(100),CreatedDate DATE,ReportedDate DATE,BusinessName VARCHAR(150),Email VARCHAR(150) UNIQUE,PhoneNumber VARCHAR(20),NumberOfInvoices INT DEFAULT 0,FirstInvoiceDate DATE,LastInvoiceDate DATE)", mcon)
        Dim updateVer As New SQLite.SQLiteCommand("UPDATE Setup SET dbver = @dbver, pass = '0'", mcon)
        updateVer.Parameters.AddWithValue("@dbver", "2.3581")
        ' Open is again outside any Try, so a missing local file throws to the caller and neither
        ' the table nor the version is written.
        mcon.Open()
        Try
            createKYC.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        Try
            ' The version is written whether or not the KYC table was created, since each
            ' statement catches its own failure.
            updateVer.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        mcon.Close()
    End Sub

End Class
