Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Microsoft
Imports Microsoft.Office
Imports System.Runtime.InteropServices
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports System.Net
Imports System.Net.Sockets
Imports SOS
Imports System.IO.Ports
Imports vb = Microsoft.VisualBasic
Imports System.Drawing.Text

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only chooses the printer and page layout and then starts the job; the ticket content is
    ''' drawn by the PrintPage event that PrintDocument4 raises during Print.
    ''' </summary>
    Sub PrintToKitchenPrinter()
        KitchenPrintSet()

        ' KitchenPrintSet runs first, and KitchenPrinterData is read after it; a numeric value is
        ' a zero-based index into the installed printer list, so "2" selects the third printer,
        ' and an index past the end throws. A non-numeric value leaves the printer unchanged.
        If IsNumeric(KitchenPrinterData) Then
            ' Val returns a Double that is converted to the Integer index by rounding, so "1.6"
            ' selects index 2.
            PrintDocument4.PrinterSettings.PrinterName =
            PrinterSettings.InstalledPrinters(Val(KitchenPrinterData))
        End If
        ''''''''''''''''''''''''''''''''
        Dim ps As New Printing.PageSettings

        ' With all four margins at zero, the MarginBounds passed to PrintPage cover the whole
        ' page; portrait is forced whatever the printer's default is.
        With ps
            .Margins.Left = 0
            .Margins.Right = 0
            .Margins.Top = 0
            .Margins.Bottom = 0
            .Landscape = False
        End With

        ' Set before Print so that every page of this job uses these settings.
        Me.PrintDocument4.DefaultPageSettings = ps

        ' Runs synchronously: PrintPage fires once per page until the handler reports no more
        ' pages.
        PrintDocument4.Print()
    End Sub
''' <summary>
''' Same steps as the kitchen routine, but uses BarPrintSet, BarPrinterData and PrintDocument5, so
''' each printer keeps its own settings.
''' </summary>
Public Sub PrintToBarPrinter()

        BarPrintSet()

        ' As with the kitchen printer, a non-numeric BarPrinterData leaves PrinterName as it was.
        If IsNumeric(BarPrinterData) Then
            PrintDocument5.PrinterSettings.PrinterName =
            PrinterSettings.InstalledPrinters(Val(BarPrinterData))
        End If
        ''''''''''''''''''''''''''''''''
        Dim ps As New Printing.PageSettings

        With ps
            .Margins.Left = 0
            .Margins.Right = 0
            .Margins.Top = 0
            .Margins.Bottom = 0
            .Landscape = False
        End With

        Me.PrintDocument5.DefaultPageSettings = ps

        PrintDocument5.Print()
    End Sub

    ''' <summary>
    ''' Access is granted when the typed login either belongs to an employee whose Pass14 flag is
    ''' set or equals the manager password in Setup; passing either check is enough.
    ''' </summary>
    Private Sub BulkSalesDeletionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BulkSalesDeletionToolStripMenuItem.Click
        OpenEmployee()
        result = False
        Dim CN As New SQLiteConnection(SQLConnectionString)
        ' SQLite matches column names without regard to case, so pass14 finds the Pass14 column
        ' that the Employee rebuild creates.
        Dim CMD As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass14 = @pass", CN)
        CMD.Parameters.AddWithValue("@LogIn", LogIn)
        ' The flag is compared with a Boolean parameter, so employees still holding the default
        ' '0' written during the upgrade do not match.
        CMD.Parameters.AddWithValue("@pass", True)
        CN.Open()
        Dim dr As SQLiteDataReader
        dr = CMD.ExecuteReader
        Dim dtb As New DataTable(TableString)
        dtb.Load(dr)
        BindingSource1.DataSource = dtb
        Dim rw As DataRowView = BindingSource1.Current

        ' Only the row count is tested, so one match grants access and extra rows with the same
        ' EmpPass change nothing.
        If BindingSource1.Count > 0 Then
            result = True
        End If

        dr.Close()
        CN.Close()
        ' The Setup lookup uses SqlCommandString and TableString as they stand after OpenSetupNT
        ' has run.
        OpenSetupNT()
        CN = New SQLiteConnection(SQLConnectionString)
        CMD = New SQLiteCommand(SqlCommandString, CN)
        CN.Open()
        dr = CMD.ExecuteReader
        dtb = New DataTable(TableString)
        dtb.Load(dr)
        BindingSource1.DataSource = dtb
        rw = BindingSource1.Current
        ' Only the current row, which is the first row after binding, is compared, so at least one
        ' Setup row must exist. A match sets result even if the employee check failed, and a
        ' mismatch never clears a grant the employee check gave.
        If rw.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        dr.Close()
        CN.Close()
        ' Calling Activate after Show brings the window to the front even when it is already open.
        If result = True Then
            With BulkDeletion
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds Employee so it gains Pass14, creates DeletedOrders, and writes the version to the
    ''' database at dbpath. The order of steps matters: Employee must be renamed before the new
    ''' table can take its name, and rows must be copied before EmployeeOld is dropped.
    ''' </summary>
    Private Sub ExecuteUpgradeDB23481()

        Dim DBCommandEmployeeOldtotal As String
        DBCommandEmployeeOldtotal = "ALTER TABLE Employee RENAME TO EmployeeOld"

        Dim DBCommandEmployeenewtotal As String
        DBCommandEmployeenewtotal = "CREATE TABLE Employee " &
        "(EmpNumber text NOT NULL DEFAULT 'none', EmpFN text NOT NULL DEFAULT 'none', EmpLN text NOT NULL DEFAULT 'none', Hourly logical NOT NULL DEFAULT '0', Commision logical NOT NULL DEFAULT '0', Dednotes text NOT NULL DEFAULT 'none', Deduction1 real NOT NULL DEFAULT '0', Deduction2 real NOT NULL DEFAULT '0', Deduction3 real NOT NULL DEFAULT '0', Payrate real NOT NULL DEFAULT '0', EmpPass text NOT NULL DEFAULT 'none', Pass1 logical NOT NULL DEFAULT '0', Pass2 logical NOT NULL DEFAULT '0', Pass3 logical NOT NULL DEFAULT '0', Pass4 logical NOT NULL DEFAULT '0', Pass5 logical NOT NULL DEFAULT '0', Pass6 logical NOT NULL DEFAULT '0', Pass7 logical NOT NULL DEFAULT '0', Pass8 logical NOT NULL DEFAULT '0', Pass9 logical NOT NULL DEFAULT '0', Pass10 logical NOT NULL DEFAULT '0', Pass11 logical NOT NULL DEFAULT '0', Pass12 logical NOT NULL DEFAULT '0', Pass13 logical NOT NULL DEFAULT '0', Pass14 logical NOT NULL DEFAULT '0', Street text NOT NULL DEFAULT 'none', City text NOT NULL DEFAULT 'none', State text NOT NULL DEFAULT 'none', Zip text NOT NULL DEFAULT 'none', Home text NOT NULL DEFAULT 'none', Cell text NOT NULL DEFAULT 'none', Hire text NOT NULL DEFAULT 'none', Birth text NOT NULL DEFAULT 'none', email text NOT NULL DEFAULT 'none', comments text NOT NULL DEFAULT 'none', PRIMARY KEY('EmpNumber'))"

        Dim DBCommandEmployeeOldcopytotal As String
        ' Both column lists stop at Pass13, so every copied employee gets Pass14 = '0' from the
        ' default. After the upgrade no one passes the bulk-deletion flag check until that value
        ' is changed.
        DBCommandEmployeeOldcopytotal = "INSERT INTO Employee (EmpNumber, EmpFN, EmpLN, Hourly, Commision, Dednotes, Deduction1, Deduction2, Deduction3, Payrate, EmpPass, Pass1, Pass2, Pass3, Pass4, Pass5, Pass6, Pass7, Pass8, Pass9, Pass10, Pass11,  Pass12,Pass13, Street, City, State, Zip, Home, Cell, Hire, Birth, email, comments) SELECT EmpNumber, EmpFN , EmpLN , Hourly , Commision, Dednotes , Deduction1 , Deduction2 , Deduction3 , Payrate , EmpPass , Pass1 , Pass2 , Pass3 , Pass4 , Pass5 , Pass6 , Pass7 , Pass8 , Pass9 , Pass10 , Pass11 , Pass12, Pass13 , Street , City , State , Zip , Home , Cell , Hire , Birth , email , comments  FROM EmployeeOld"


        Dim DBCommandEmployeeOlddroptotal As String
        DBCommandEmployeeOlddroptotal = "DROP TABLE EmployeeOld"

        Dim DBCommandDeletedOrders As String
        ' When a row is inserted without DT, SQLite fills it with current_timestamp as UTC text in
        ' YYYY-MM-DD HH:MM:SS form; the other columns default to 'none'.
        DBCommandDeletedOrders = "CREATE TABLE DeletedOrders " & _
        "(DT datetime DEFAULT current_timestamp, " & _
         "Employee nvarchar(50) DEFAULT 'none', " & _
         "Table1 nvarchar(50) DEFAULT 'none', " & _
         "Item nvarchar(50) DEFAULT 'none', " & _
         "Reason nvarchar(50) DEFAULT 'none')"

        Dim DBCommandDBver As String
        ' With no WHERE clause, every row in Setup receives the new version text.
        DBCommandDBver = "UPDATE Setup SET dbver = @dbver"
        Dim CNUpgradeDB As New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
        Dim CMDNUpgradeDB As New SQLiteCommand(DBCommandEmployeeOldtotal, CNUpgradeDB)
        Dim CMDNUpgradeDBb As New SQLiteCommand(DBCommandEmployeenewtotal, CNUpgradeDB)
        Dim CMDNUpgradeDBc As New SQLiteCommand(DBCommandEmployeeOldcopytotal, CNUpgradeDB)
        Dim CMDNUpgradeDBd As New SQLiteCommand(DBCommandEmployeeOlddroptotal, CNUpgradeDB)
        Dim CMDNUpgradeDBe As New SQLiteCommand(DBCommandDeletedOrders, CNUpgradeDB)
        Dim CMDNUpgradeDBf As New SQLiteCommand(DBCommandDBver, CNUpgradeDB)
        CMDNUpgradeDBf.Parameters.AddWithValue("@dbver", "2.3481")
        CNUpgradeDB.Open()
        ' Each statement has its own Try with an empty Catch, so a failing step, such as creating
        ' DeletedOrders when that table already exists, is skipped without notice and the later
        ' steps still run, except that EmployeeOld is dropped only once its rows were copied.
        Try
            CMDNUpgradeDB.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            CMDNUpgradeDBb.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Dim employeesCopied As Boolean = False
        Try
            CMDNUpgradeDBc.ExecuteNonQuery()
            employeesCopied = True
        Catch ex As Exception

        End Try
        If employeesCopied Then
            Try
                CMDNUpgradeDBd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If
        Try
            CMDNUpgradeDBe.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            CMDNUpgradeDBf.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        CNUpgradeDB.Close()
    End Sub
    ''' <summary>
    ''' Runs the same statements as ExecuteUpgradeDB23481, but on RM.db3 in the application's
    ''' startup folder rather than on dbpath, so that file can be upgraded on its own.
    ''' </summary>
    Private Sub ExecuteUpgradeDB23481Local()

        Dim DBCommandEmployeeOldtotal As String
        DBCommandEmployeeOldtotal = "ALTER TABLE Employee RENAME TO EmployeeOld"

        Dim DBCommandEmployeenewtotal As String
        DBCommandEmployeenewtotal = "CREATE TABLE Employee " &
        "(EmpNumber text NOT NULL DEFAULT 'none', EmpFN text NOT NULL DEFAULT 'none', EmpLN text NOT NULL DEFAULT 'none', Hourly logical NOT NULL DEFAULT '0', Commision logical NOT NULL DEFAULT '0', Dednotes text NOT NULL DEFAULT 'none', Deduction1 real NOT NULL DEFAULT '0', Deduction2 real NOT NULL DEFAULT '0', Deduction3 real NOT NULL DEFAULT '0', Payrate real NOT NULL DEFAULT '0', EmpPass text NOT NULL DEFAULT 'none', Pass1 logical NOT NULL DEFAULT '0', Pass2 logical NOT NULL DEFAULT '0', Pass3 logical NOT NULL DEFAULT '0', Pass4 logical NOT NULL DEFAULT '0', Pass5 logical NOT NULL DEFAULT '0', Pass6 logical NOT NULL DEFAULT '0', Pass7 logical NOT NULL DEFAULT '0', Pass8 logical NOT NULL DEFAULT '0', Pass9 logical NOT NULL DEFAULT '0', Pass10 logical NOT NULL DEFAULT '0', Pass11 logical NOT NULL DEFAULT '0', Pass12 logical NOT NULL DEFAULT '0', Pass13 logical NOT NULL DEFAULT '0', Pass14 logical NOT NULL DEFAULT '0', Street text NOT NULL DEFAULT 'none', City text NOT NULL DEFAULT 'none', State text NOT NULL DEFAULT 'none', Zip text NOT NULL DEFAULT 'none', Home text NOT NULL DEFAULT 'none', Cell text NOT NULL DEFAULT 'none', Hire text NOT NULL DEFAULT 'none', Birth text NOT NULL DEFAULT 'none', email text NOT NULL DEFAULT 'none', comments text NOT NULL DEFAULT 'none', PRIMARY KEY('EmpNumber'))"

        Dim DBCommandEmployeeOldcopytotal As String
        DBCommandEmployeeOldcopytotal = "INSERT INTO Employee (EmpNumber, EmpFN, EmpLN, Hourly, Commision, Dednotes, Deduction1, Deduction2, Deduction3, Payrate, EmpPass, Pass1, Pass2, Pass3, Pass4, Pass5, Pass6, Pass7, Pass8, Pass9, Pass10, Pass11,  Pass12,Pass13, Street, City, State, Zip, Home, Cell, Hire, Birth, email, comments) SELECT EmpNumber, EmpFN , EmpLN , Hourly , Commision, Dednotes , Deduction1 , Deduction2 , Deduction3 , Payrate , EmpPass , Pass1 , Pass2 , Pass3 , Pass4 , Pass5 , Pass6 , Pass7 , Pass8 , Pass9 , Pass10 , Pass11 , Pass12, Pass13 , Street , City , State , Zip , Home , Cell , Hire , Birth , email , comments  FROM EmployeeOld"


        Dim DBCommandEmployeeOlddroptotal As String
        DBCommandEmployeeOlddroptotal = "DROP TABLE EmployeeOld"

        Dim DBCommandDeletedOrders As String
        DBCommandDeletedOrders = "CREATE TABLE DeletedOrders " & _
        "(DT datetime DEFAULT current_timestamp, " & _
         "Employee nvarchar(50) DEFAULT 'none', " & _
         "Table1 nvarchar(50) DEFAULT 'none', " & _
         "Item nvarchar(50) DEFAULT 'none', " & _
         "Reason nvarchar(50) DEFAULT 'none')"

        Dim DBCommandDBver As String
        DBCommandDBver = "UPDATE Setup SET dbver = @dbver"
        ' Application.StartupPath has no trailing separator, which is why a backslash comes before
        ' RM.db3.
        Dim CNUpgradeDB As New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        Dim CMDNUpgradeDB As New SQLiteCommand(DBCommandEmployeeOldtotal, CNUpgradeDB)
        Dim CMDNUpgradeDBb As New SQLiteCommand(DBCommandEmployeenewtotal, CNUpgradeDB)
        Dim CMDNUpgradeDBc As New SQLiteCommand(DBCommandEmployeeOldcopytotal, CNUpgradeDB)
        Dim CMDNUpgradeDBd As New SQLiteCommand(DBCommandEmployeeOlddroptotal, CNUpgradeDB)
        Dim CMDNUpgradeDBe As New SQLiteCommand(DBCommandDeletedOrders, CNUpgradeDB)
        Dim CMDNUpgradeDBf As New SQLiteCommand(DBCommandDBver, CNUpgradeDB)
        CMDNUpgradeDBf.Parameters.AddWithValue("@dbver", "2.3481")
        CNUpgradeDB.Open()
        ' As in the dbpath routine, each step is caught separately, so the version is written
        ' whether or not the earlier steps succeeded, and EmployeeOld is dropped only once its
        ' rows were copied.
        Try
            CMDNUpgradeDB.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            CMDNUpgradeDBb.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Dim employeesCopied As Boolean = False
        Try
            CMDNUpgradeDBc.ExecuteNonQuery()
            employeesCopied = True
        Catch ex As Exception

        End Try
        If employeesCopied Then
            Try
                CMDNUpgradeDBd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If
        Try
            CMDNUpgradeDBe.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            CMDNUpgradeDBf.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        CNUpgradeDB.Close()
    End Sub
    ''' <summary>
    ''' Passing exactly "delete" starts a new log: OpenMode.Output creates or truncates the file and
    ''' writes a dashed header with Date.Now in the current culture's format. Any other text, an
    ''' empty string included, is appended.
    ''' </summary>
    Sub ErrorCatchingLog(ByVal LogMessage As String)
        If LogMessage = "delete" Then
            ' File number 1 is fixed, so this fails if number 1 is already open elsewhere in the
            ' program; each branch closes it at once to free it.
            FileOpen(1, Application.StartupPath & "\ErrorCatchingLog.txt", OpenMode.Output)
            Print(1, "---------------------" & Date.Now & "---------------------")
            ' Print adds no line ending, so vbNewLine is written explicitly; appending "a" and
            ' then "b" gives two separate lines.
            Print(1, vbNewLine)
            FileClose(1)
        Else
            FileOpen(1, Application.StartupPath & "\ErrorCatchingLog.txt", OpenMode.Append)
            Print(1, LogMessage)
            Print(1, vbNewLine)
            FileClose(1)
        End If


    End Sub

    ''' <summary>
    ''' Uses the same two-step check as bulk deletion, but the employee needs Pass11; the manager
    ''' password still grants access.
    ''' </summary>
    Private Sub CancelledOrdersLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelledOrdersLogToolStripMenuItem.Click
        OpenEmployee()
        result = False
        Dim CN As New SQLiteConnection(SQLConnectionString)
        ' Pass11 is in the copy lists of both Employee upgrades, so unlike Pass14 an existing
        ' grant survives the table rebuild.
        Dim CMD As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass11 = @pass", CN)
        CMD.Parameters.AddWithValue("@LogIn", LogIn)
        CMD.Parameters.AddWithValue("@pass", True)
        CN.Open()
        Dim dr As SQLiteDataReader
        dr = CMD.ExecuteReader
        Dim dtb As New DataTable(TableString)
        dtb.Load(dr)
        BindingSource1.DataSource = dtb
        Dim rw As DataRowView = BindingSource1.Current

        If BindingSource1.Count > 0 Then
            result = True
        End If

        dr.Close()
        CN.Close()
        OpenSetupNT()
        CN = New SQLiteConnection(SQLConnectionString)
        CMD = New SQLiteCommand(SqlCommandString, CN)
        CN.Open()
        dr = CMD.ExecuteReader
        dtb = New DataTable(TableString)
        dtb.Load(dr)
        BindingSource1.DataSource = dtb
        rw = BindingSource1.Current
        ' As in bulk deletion, a Setup row must exist, and a manager-password match raises result
        ' but never clears it.
        If rw.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        dr.Close()
        CN.Close()
        If result = True Then
            With CancelledOrders
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Setup to add the networking columns, rebuilds MerchantWARE to add TerminalID, then
    ''' writes the version. All four Setup steps come before the MerchantWARE steps, and the version
    ''' update runs last so that it writes to the rebuilt Setup table.
    ''' </summary>
    Private Sub ExecuteUpgradeDB23483()

        Dim DBCommandSetupOldtotal As String
        DBCommandSetupOldtotal = "ALTER TABLE Setup RENAME TO SetupOld"

        Dim DBCommandSetupnewtotal As String
        ' Any column left out of the copy below takes the default declared here, so these values
        ' become the settings of an upgraded install.
        DBCommandSetupnewtotal = "CREATE TABLE Setup " & _
"(Pass text NOT NULL DEFAULT 0, CompanyName text NOT NULL DEFAULT 'Your Company Name Goes Here', " & _
         "CompanyPhone text NOT NULL DEFAULT '(000) 000-0000', " & _
         "CompanyAddress text NOT NULL DEFAULT 'Your Companys Address Goes Here', " & _
         "DatabasePath text NOT NULL DEFAULT 'none', " & _
         "ManagerPass text NOT NULL DEFAULT '123', " & _
         "register text NULL DEFAULT 1, " & _
         "location text NULL DEFAULT NY, " & _
         "Printer logical NOT NULL DEFAULT 1, " & _
         "CustInfo logical NOT NULL DEFAULT 1, " & _
         "Barcode integer NULL DEFAULT 13, " & _
         "endmsg text NOT NULL DEFAULT 'Thank you!', " & _
         "endmsg2 text NOT NULL DEFAULT 'Come Again!', " & _
         "endmsg3 text NOT NULL DEFAULT 'We appreciate your business!', " & _
         "curency text NOT NULL DEFAULT 'United States of America - Dollars - $', " & _
         "printeroff logical NOT NULL DEFAULT '0', " & _
         "logo text NOT NULL DEFAULT none, " & _
         "Drawer text NOT NULL DEFAULT none, " & _
         "CashDrawerString text NOT NULL DEFAULT none, " & _
         "BarcodeFont text NOT NULL DEFAULT '10/10/11/1/1/5160', " & _
         "tax1 text NOT NULL DEFAULT 'Tax', " & _
         "tax2 text NOT NULL DEFAULT none, " & _
         "InvNum integer NOT NULL DEFAULT 0, " & _
         "Language text NOT NULL DEFAULT English, " & _
         "CustNum integer NOT NULL DEFAULT 0, " & _
         "ReceiptPrinter text NULL DEFAULT none, " & _
         "ReportsPrinter text NULL DEFAULT none, " & _
         "BarcodePrinter text NULL DEFAULT none, " & _
         "KitchenPrinter text NOT NULL DEFAULT none, " & _
         "BarPrinter text NOT NULL DEFAULT none, " & _
         "bDayNote logical NOT NULL DEFAULT 0, " & _
         "bDayNoteDays integer NOT NULL DEFAULT 14, " & _
         "Ver text NOT NULL DEFAULT 2, " & _
         "HorizontalReceiptMargin integer NOT NULL DEFAULT 0, " & _
         "Decimals integer NOT NULL DEFAULT 2, " & _
         "PolePORT text NOT NULL DEFAULT none, " & _
         "PoleChars integer NOT NULL DEFAULT 20, " & _
         "CCProcessing text NOT NULL DEFAULT 'none', " & _
         "ScalePORT text NOT NULL DEFAULT 'none', " & _
         "AutoComplete logical NOT NULL DEFAULT 1, " & _
         "TaxCodependent logical NOT NULL DEFAULT 0, " & _
         "backup1 text NOT NULL DEFAULT 'C:\', " & _
         "ModemPort text NOT NULL DEFAULT 'none', " & _
         "ModemATCommand1 text NOT NULL DEFAULT 'none', " & _
         "ModemAtCommand2 text NOT NULL DEFAULT 'none', " & _
         "BlackListChecked text NOT NULL DEFAULT '1/1/11', " & _
         "NetworkingMode text NOT NULL DEFAULT 'Sqlite', " & _
         "DBHost text NOT NULL DEFAULT 'none', " & _
         "DBName text NOT NULL DEFAULT 'none', " & _
         "DBPort text NOT NULL DEFAULT 'none', " & _
         "DBUser text NOT NULL DEFAULT 'none', " & _
         "DBPassword text NOT NULL DEFAULT 'none', " & _
         "DBver text NOT NULL DEFAULT '2.341')"

        Dim DBCommandSetupOldcopytotal As String
        ' NetworkingMode and the five DB connection columns are absent here, so an upgraded row
        ' gets NetworkingMode 'Sqlite' and 'none' for DBHost through DBPassword. DBver is copied,
        ' so its default of '2.341' does not apply to existing rows; the final UPDATE overwrites
        ' it anyway.
        DBCommandSetupOldcopytotal = "INSERT INTO Setup " & _
        "(Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2," & _
         " endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, " & _
         "CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, " & _
         "bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, " & _
         "AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2,BlackListChecked, DBver)" & _
         " SELECT Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, " & _
         "Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, " & _
         "CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, " & _
         "BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, " & _
         "Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, " & _
         "ModemPort, ModemATCommand1, ModemAtCommand2,BlackListChecked, DBver FROM SetupOld"


        Dim DBCommandSetupOlddroptotal As String
        DBCommandSetupOlddroptotal = "DROP TABLE SetupOld"

        Dim DBCommandMerchantWAREstart As String
        DBCommandMerchantWAREstart = "ALTER TABLE MerchantWARE RENAME TO MerchantWAREOld"

        Dim DBCommandMerchantWARE As String
        ' SiteID is the primary key of the rebuilt table; the new TerminalID column defaults to
        ' 'none'.
        DBCommandMerchantWARE = "CREATE TABLE MerchantWARE (SiteID text NOT NULL DEFAULT 'none', " &
         "AccountName text NOT NULL DEFAULT 'none', " &
         "ForcedDuplicates logical NOT NULL DEFAULT '0'," &
         " Key1 text NOT NULL DEFAULT 'none', " &
         "Genius logical NOT NULL DEFAULT '0', IPAddress text NOT NULL DEFAULT 'none', TerminalID text NOT NULL DEFAULT 'none', PRIMARY KEY('SiteID'))"

        Dim DBCommandMerchantWAREcopytotal As String
        ' TerminalID is not copied, so every existing MerchantWARE row gets 'none' for it, and
        ' IPAddress and the other listed columns keep their old values.
        DBCommandMerchantWAREcopytotal = "INSERT INTO MerchantWARE (SiteID, AccountName, ForcedDuplicates, Key1, Genius, IPAddress) SELECT SiteID, AccountName, ForcedDuplicates, Key1, Genius, IPAddress FROM MerchantWAREOld"

        Dim DBCommandMerchantWAREdroptotal As String
        DBCommandMerchantWAREdroptotal = "DROP TABLE MerchantWAREOld"

        Dim DBCommandDBver As String
        DBCommandDBver = "UPDATE Setup SET dbver = @dbver"
        ' Uses dbpath, the same target as the first Employee upgrade, with all nine commands
        ' sharing this one open connection.
        Dim CNUpgradeDBb As New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
        Dim CMDNUpgradeDB As New SQLiteCommand(DBCommandSetupOldtotal, CNUpgradeDBb)
        Dim CMDNUpgradeDBb As New SQLiteCommand(DBCommandSetupnewtotal, CNUpgradeDBb)
        Dim CMDNUpgradeDBc As New SQLiteCommand(DBCommandSetupOldcopytotal, CNUpgradeDBb)
        Dim CMDNUpgradeDBd As New SQLiteCommand(DBCommandSetupOlddroptotal, CNUpgradeDBb)
        Dim CMDNUpgradeDBe As New SQLiteCommand(DBCommandMerchantWAREstart, CNUpgradeDBb)
        Dim CMDNUpgradeDBf As New SQLiteCommand(DBCommandMerchantWARE, CNUpgradeDBb)
        Dim CMDNUpgradeDBg As New SQLiteCommand(DBCommandMerchantWAREcopytotal, CNUpgradeDBb)
        Dim CMDNUpgradeDBh As New SQLiteCommand(DBCommandMerchantWAREdroptotal, CNUpgradeDBb)
        Dim CMDNUpgradeDBi As New SQLiteCommand(DBCommandDBver, CNUpgradeDBb)
        CMDNUpgradeDBi.Parameters.AddWithValue("@dbver", "2.3483")
        CNUpgradeDBb.Open()
        ' Each statement is isolated as in the Employee upgrade, so the MerchantWARE steps still
        ' run if any Setup step throws.
        Try
            CMDNUpgradeDB.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            CMDNUpgradeDBb.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Dim setupCopied As Boolean = False
        Try
            CMDNUpgradeDBc.ExecuteNonQuery()
            setupCopied = True
        Catch ex As Exception

        End Try
        If setupCopied Then
            Try
                CMDNUpgradeDBd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If
        Try
            CMDNUpgradeDBe.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            CMDNUpgradeDBf.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Dim merchantCopied As Boolean = False
        Try
            CMDNUpgradeDBg.ExecuteNonQuery()
            merchantCopied = True
        Catch ex As Exception

        End Try
        If merchantCopied Then
            Try
                CMDNUpgradeDBh.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If
        Try
            ' Runs last and writes the version text to every Setup row, whether or not the earlier
            ' steps succeeded, because their errors are swallowed.
            CMDNUpgradeDBi.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        CNUpgradeDBb.Close()
    End Sub

End Class
