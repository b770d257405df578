Imports System.Drawing.Printing
Imports System.Math
Imports System.Data.SqlClient
Imports System.Management
Imports ADODB
Imports System.Data.SQLite
Imports Newtonsoft.Json

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    'The WebBrowser Control 

    ''' <summary>
    ''' Rebuilds Setup for version 2.341 on the database at dbpath by copying its rows into a
    ''' freshly created table.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2341()

        Dim DBconn As New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")

        ' The rename must come first, because the new table reuses the name Setup and the copy
        ' reads from SetupOld.
        Dim sqlcmdRNT As New SQLiteCommand("ALTER TABLE Setup RENAME TO SetupOld", DBconn)
        ' The new schema has a BlackListChecked column, which ReportCPActivity uses as its monthly
        ' marker.
        Dim sqlcmdCreateT As New SQLiteCommand("CREATE TABLE Setup (Pass text NOT NULL DEFAULT 0, CompanyName text NOT NULL DEFAULT 'Your Company Name Goes Here', CompanyPhone text NOT NULL DEFAULT '(000) 000-0000', CompanyAddress text NOT NULL DEFAULT 'Your Companys Address Goes Here', DatabasePath text NOT NULL DEFAULT 'none', ManagerPass text NOT NULL DEFAULT '123', register text NULL DEFAULT 1, location text NULL DEFAULT NY, Printer logical NOT NULL DEFAULT 1, CustInfo logical NOT NULL DEFAULT 1, Barcode integer NULL DEFAULT 13, endmsg text NOT NULL DEFAULT 'Thank you!', endmsg2 text NOT NULL DEFAULT 'Come Again!', endmsg3 text NOT NULL DEFAULT 'We appreciate your business!', curency text NOT NULL DEFAULT 'United States of America - Dollars - $', printeroff logical NOT NULL DEFAULT '0', logo text NOT NULL DEFAULT none, Drawer text NOT NULL DEFAULT none, CashDrawerString text NOT NULL DEFAULT none, BarcodeFont text NOT NULL DEFAULT '10/10/11/1/1/5160', tax1 text NOT NULL DEFAULT 'Tax', tax2 text NOT NULL DEFAULT none, InvNum integer NOT NULL DEFAULT 0, Language text NOT NULL DEFAULT English, CustNum integer NOT NULL DEFAULT 0, ReceiptPrinter text NULL DEFAULT none, ReportsPrinter text NULL DEFAULT none, BarcodePrinter text NULL DEFAULT none, KitchenPrinter text NOT NULL DEFAULT none, BarPrinter text NOT NULL DEFAULT none, bDayNote logical NOT NULL DEFAULT 0, bDayNoteDays integer NOT NULL DEFAULT 14, Ver text NOT NULL DEFAULT 2, HorizontalReceiptMargin integer NOT NULL DEFAULT 0, Decimals integer NOT NULL DEFAULT 2, PolePORT text NOT NULL DEFAULT none, PoleChars integer NOT NULL DEFAULT 20, CCProcessing text NOT NULL DEFAULT 'none', ScalePORT text NOT NULL DEFAULT 'none', AutoComplete logical NOT NULL DEFAULT 1, TaxCodependent logical NOT NULL DEFAULT 0, backup1 text NOT NULL DEFAULT 'C:\', ModemPort text NOT NULL DEFAULT 'none', ModemATCommand1 text NOT NULL DEFAULT 'none', ModemAtCommand2 text NOT NULL DEFAULT 'none', BlackListChecked text NOT NULL DEFAULT '1/1/11', DBver text NOT NULL DEFAULT '2.341')", DBconn)
        ' BlackListChecked is left out of both column lists, so every copied row gets that
        ' column's default value.
        Dim SqlCmdCpXfrVbl As New SQLiteCommand("INSERT INTO Setup (Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2, DBver) SELECT Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2, DBver FROM SetupOld", DBconn)
        ' The old table is dropped only after the copy, since the copy reads from it.
        Dim SqlCmdPrint As New SQLiteCommand("DROP TABLE SetupOld", DBconn)
        ' There is no WHERE clause, so every Setup row gets the new version string.
        Dim SqlCmdDBupdate As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", DBconn)
        SqlCmdDBupdate.Parameters.AddWithValue("@dbver", "2.341")

        ' One connection is opened and shared by all five commands, in the order they run below.
        DBconn.Open()

        ' Each step has its own Try, so a failing statement is ignored and the later steps still
        ' run, except that a failed copy stops here and SetupOld is kept.
        Try
            sqlcmdRNT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            sqlcmdCreateT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            SqlCmdCpXfrVbl.ExecuteNonQuery()
        Catch ex As Exception
            DBconn.Close()
            Exit Sub
        End Try

        Try
            SqlCmdPrint.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            SqlCmdDBupdate.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Close comes after the last Try and does not depend on any step succeeding.
        DBconn.Close()
    End Sub

    ''' <summary>
    ''' Same rebuild as ExecuteUpgradeDB2341, but on RM.db3 in Application.StartupPath rather than
    ''' the file named by dbpath.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2341Local()

        Dim DBconn As New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")

        Dim sqlcmdRNT As New SQLiteCommand("ALTER TABLE Setup RENAME TO SetupOld", DBconn)
        Dim sqlcmdCreateT As New SQLiteCommand("CREATE TABLE Setup (Pass text NOT NULL DEFAULT 0, CompanyName text NOT NULL DEFAULT 'Your Company Name Goes Here', CompanyPhone text NOT NULL DEFAULT '(000) 000-0000', CompanyAddress text NOT NULL DEFAULT 'Your Companys Address Goes Here', DatabasePath text NOT NULL DEFAULT 'none', ManagerPass text NOT NULL DEFAULT '123', register text NULL DEFAULT 1, location text NULL DEFAULT NY, Printer logical NOT NULL DEFAULT 1, CustInfo logical NOT NULL DEFAULT 1, Barcode integer NULL DEFAULT 13, endmsg text NOT NULL DEFAULT 'Thank you!', endmsg2 text NOT NULL DEFAULT 'Come Again!', endmsg3 text NOT NULL DEFAULT 'We appreciate your business!', curency text NOT NULL DEFAULT 'United States of America - Dollars - $', printeroff logical NOT NULL DEFAULT '0', logo text NOT NULL DEFAULT none, Drawer text NOT NULL DEFAULT none, CashDrawerString text NOT NULL DEFAULT none, BarcodeFont text NOT NULL DEFAULT '10/10/11/1/1/5160', tax1 text NOT NULL DEFAULT 'Tax', tax2 text NOT NULL DEFAULT none, InvNum integer NOT NULL DEFAULT 0, Language text NOT NULL DEFAULT English, CustNum integer NOT NULL DEFAULT 0, ReceiptPrinter text NULL DEFAULT none, ReportsPrinter text NULL DEFAULT none, BarcodePrinter text NULL DEFAULT none, KitchenPrinter text NOT NULL DEFAULT none, BarPrinter text NOT NULL DEFAULT none, bDayNote logical NOT NULL DEFAULT 0, bDayNoteDays integer NOT NULL DEFAULT 14, Ver text NOT NULL DEFAULT 2, HorizontalReceiptMargin integer NOT NULL DEFAULT 0, Decimals integer NOT NULL DEFAULT 2, PolePORT text NOT NULL DEFAULT none, PoleChars integer NOT NULL DEFAULT 20, CCProcessing text NOT NULL DEFAULT 'none', ScalePORT text NOT NULL DEFAULT 'none', AutoComplete logical NOT NULL DEFAULT 1, TaxCodependent logical NOT NULL DEFAULT 0, backup1 text NOT NULL DEFAULT 'C:\', ModemPort text NOT NULL DEFAULT 'none', ModemATCommand1 text NOT NULL DEFAULT 'none', ModemAtCommand2 text NOT NULL DEFAULT 'none', BlackListChecked text NOT NULL DEFAULT '1/1/11', DBver text NOT NULL DEFAULT '2.341')", DBconn)
        Dim SqlCmdCpXfrVbl As New SQLiteCommand("INSERT INTO Setup (Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2, DBver) SELECT Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2, DBver FROM SetupOld", DBconn)
        Dim SqlCmdPrint As New SQLiteCommand("DROP TABLE SetupOld", DBconn)
        Dim SqlCmdDBupdate As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", DBconn)
        SqlCmdDBupdate.Parameters.AddWithValue("@dbver", "2.341")

        DBconn.Open()

        Try
            sqlcmdRNT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            sqlcmdCreateT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            SqlCmdCpXfrVbl.ExecuteNonQuery()
        Catch ex As Exception
            DBconn.Close()
            Exit Sub
        End Try

        Try
            SqlCmdPrint.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            SqlCmdDBupdate.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        DBconn.Close()
    End Sub

    ''' <summary>
    ''' Version 2.342 for the database at dbpath: adds a card-processor settings table and then
    ''' stamps the version.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2342()

        Dim DBconn As New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")

        ' The table is created with no rows, so code that reads it needs to handle an empty table
        ' until a row is inserted.
        Dim sqlcmdRnT As New SQLiteCommand("CREATE TABLE MercuryPay (UserID text NOT NULL DEFAULT 'none', Password text NOT NULL DEFAULT 'none', MerchantID text NOT NULL DEFAULT 'none', SecureDevice text NOT NULL DEFAULT 'none', PADType text NOT NULL DEFAULT 'none', COMPort text NOT NULL DEFAULT '0', NETePayHost text NOT NULL DEFAULT 'none', GIFTePayHost text NOT NULL DEFAULT 'none', ConnectTimeout text NOT NULL DEFAULT '5', RepsonseTimeout text NOT NULL DEFAULT '60', ShowDialogs logical NOT NULL DEFAULT '0', KeyedTransaction logical NOT NULL DEFAULT '0')", DBconn)
        Dim SqlCmdDBupdate As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", DBconn)
        SqlCmdDBupdate.Parameters.AddWithValue("@dbver", "2.342")

        DBconn.Open()

        ' If the table already exists, CREATE throws, the exception is ignored, and the version
        ' update below still runs.
        Try
            sqlcmdRnT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            SqlCmdDBupdate.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        DBconn.Close()
    End Sub

    ''' <summary>
    ''' Same as ExecuteUpgradeDB2342, but against RM.db3 in the application's startup folder.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2342Local()

        Dim DBconn As New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")

        Dim sqlcmdRnT As New SQLiteCommand("CREATE TABLE MercuryPay (UserID text NOT NULL DEFAULT 'none', Password text NOT NULL DEFAULT 'none', MerchantID text NOT NULL DEFAULT 'none', SecureDevice text NOT NULL DEFAULT 'none', PADType text NOT NULL DEFAULT 'none', COMPort text NOT NULL DEFAULT '0', NETePayHost text NOT NULL DEFAULT 'none', GIFTePayHost text NOT NULL DEFAULT 'none', ConnectTimeout text NOT NULL DEFAULT '5', RepsonseTimeout text NOT NULL DEFAULT '60', ShowDialogs logical NOT NULL DEFAULT '0', KeyedTransaction logical NOT NULL DEFAULT '0')", DBconn)
        Dim SqlCmdDBupdate As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", DBconn)
        SqlCmdDBupdate.Parameters.AddWithValue("@dbver", "2.342")

        DBconn.Open()

        Try
            sqlcmdRnT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            SqlCmdDBupdate.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        DBconn.Close()
    End Sub

    ''' <summary>
    ''' Version 2.344 for the database at dbpath: replaces accountingtemp with a new layout, so any
    ''' rows it held are lost.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2344()

        Dim DBconn As New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")

        ' If accountingtemp does not exist yet, DROP throws and is ignored, and the CREATE still
        ' runs.
        Dim sqlcmdRnT As New SQLiteCommand("DROP TABLE accountingtemp", DBconn)
        ' In SQLite, an INTEGER PRIMARY KEY column aliases the rowid, so TempPrimaryKey is
        ' numbered automatically when an insert omits it; date defaults to SQLite's
        ' CURRENT_TIMESTAMP.
        Dim sqlcmdCreateT As New SQLiteCommand("CREATE TABLE accountingtemp (checkID text NULL DEFAULT 'none', date datetime NULL DEFAULT CURRENT_TIMESTAMP, payee text NULL DEFAULT 'none', cleared text NULL DEFAULT 'none', withdrawal real NULL DEFAULT '0', deposit real NULL DEFAULT '0', category text NULL DEFAULT 'none', description text NULL DEFAULT 'none', balance real NULL DEFAULT '0', IdentityColumn integer NOT NULL DEFAULT 0, AccountID text NULL DEFAULT 'none', TempPrimaryKey INTEGER PRIMARY KEY)", DBconn)
        Dim SqlCmdDBupdate As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", DBconn)
        SqlCmdDBupdate.Parameters.AddWithValue("@dbver", "2.344")

        DBconn.Open()

        Try
            sqlcmdRnT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            sqlcmdCreateT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            SqlCmdDBupdate.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        DBconn.Close()
    End Sub

    ''' <summary>
    ''' Same drop-and-recreate as ExecuteUpgradeDB2344, but on RM.db3 beside the executable.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2344Local()

        Dim DBconn As New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")

        Dim sqlcmdRnT As New SQLiteCommand("DROP TABLE accountingtemp", DBconn)
        Dim sqlcmdCreateT As New SQLiteCommand("CREATE TABLE accountingtemp (checkID text NULL DEFAULT 'none', date datetime NULL DEFAULT CURRENT_TIMESTAMP, payee text NULL DEFAULT 'none', cleared text NULL DEFAULT 'none', withdrawal real NULL DEFAULT '0', deposit real NULL DEFAULT '0', category text NULL DEFAULT 'none', description text NULL DEFAULT 'none', balance real NULL DEFAULT '0', IdentityColumn integer NOT NULL DEFAULT 0, AccountID text NULL DEFAULT 'none', TempPrimaryKey INTEGER PRIMARY KEY)", DBconn)
        Dim SqlCmdDBupdate As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", DBconn)
        SqlCmdDBupdate.Parameters.AddWithValue("@dbver", "2.344")

        DBconn.Open()

        Try
            sqlcmdRnT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            sqlcmdCreateT.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            SqlCmdDBupdate.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        DBconn.Close()
    End Sub

    ''' <summary>
    ''' Sends one card-processing record through WebBrowser1, but only once per calendar month and
    ''' only for a record dated in the current month. The month marker in the Setup data decides
    ''' this, and it is rewritten after each send.
    ''' </summary>
    Sub ReportCPActivity(ByVal DT As String, ByVal Proc As String, ByVal MID As String, ByVal Amnt As String, ByVal FourDgts As String, ByVal App As String, ByVal Rc As String, ByVal Rm As String)
        Dim BlackListChkd As String
        ' OpenSetupNT runs before SQLConnectionString and SqlCommandString are read on the next
        ' lines, so this order must be kept.
        OpenSetupNT()
        Dim SqlConnectionCP As New SQLiteConnection(SQLConnectionString)
        Dim reader As SQLiteDataReader
        Dim sqlcmdcp As New SQLiteCommand(SqlCommandString, SqlConnectionCP)

        SqlConnectionCP.Open()

        reader = sqlcmdcp.ExecuteReader()
        ' Only the first row returned is used; Exit While stops after reading its BlackListChecked
        ' value.
        While reader.Read()
            BlackListChkd = reader("BlackListChecked").ToString
            Exit While
        End While
        reader.Close()
        SqlConnectionCP.Close()

        ' The marker is the month name followed directly by the four-digit year, with no
        ' separator. If no row was read, BlackListChkd is still Nothing; Trim turns that into an
        ' empty string, which never matches, so the report goes ahead.
        If Trim(BlackListChkd) = MonthName(Month(Today)) & CStr(Year(Today)) Then
            Exit Sub
        End If

        ' Builds key=value pairs joined by &, always in the order DT, Proc, MID, Amnt, FourDgts,
        ' App, Rc, Rm.
        UrlString = "DT=" & DT & "&" & "Proc=" & Proc & "&" & "MID=" & MID & "&" & "Amnt=" & Amnt & "&" & "FourDgts=" & FourDgts & "&" & "App=" & App & "&" & "Rc=" & Rc & "&" & "Rm=" & Rm

        ' VB's And does not short-circuit, so CDate(DT) is evaluated even when the browser is
        ' offline; DT must therefore be a date string CDate can parse, or this line throws.
        If WebBrowser1.IsOffline = False And MonthName(Month(Today)) & CStr(Year(Today)) = MonthName(Month(CDate(DT))) & CStr(Year(CDate(DT))) Then
            ' Navigate only starts the request, and the code goes straight on to write the marker
            ' without waiting for the page to load.
            WebBrowser1.Navigate("https://pos-vendor.example/testing?" & UrlString)

            ' OpenSetupNT is called again so that SQLConnectionString and TableString are set
            ' before the update connection is built.
            OpenSetupNT()
            SqlConnectionCP = New SQLiteConnection(SQLConnectionString)
            sqlcmdcp = New SQLiteCommand(SqlCommandString, SqlConnectionCP)

            SqlConnectionCP.Open()

            ' There is no WHERE clause, so every row of the table named by TableString gets the
            ' marker, which stops further reports until the month changes.
            Dim sqlcmd As New SQLiteCommand("UPDATE " & TableString & " SET BlackListChecked = @BlackListChecked", SqlConnectionCP)
            sqlcmd.Parameters.AddWithValue("@BlackListChecked", MonthName(Month(Today)) & CStr(Year(Today)))
            sqlcmd.ExecuteNonQuery()
            SqlConnectionCP.Close()
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation before a backup that shuts the program down; only OK goes on to
    ''' ext_Click.
    ''' </summary>
    Private Sub BackupNowmakeARestorePointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupNowmakeARestorePointToolStripMenuItem.Click
        Dim MessageVb As String
        Dim TitleVb As String
        MessageVb = "Given that the database needs to close completely, in order for a copy to be made out of it as a back-up, the software needs to be closed completely in this process as well. So if you are ready to proceed, simply press ""OK"", otherwise if you have unfinished work and do not want the software to be shut down at the moment, select ""Cancel"". If you go ahead with the backup process, please note that the backup happens almost instantly and it will look as if you just turned the software off, so all you will need to do is start it up again after this instant backup process. Also please note that the software only keeps the newest/last 50 backup files."
        TitleVb = "Are you sure?"
        Dim Style As MsgBoxStyle, Response As MsgBoxResult
        Style = vbOKCancel ' Define buttons.
        Response = MsgBox(MessageVb, Style, TitleVb) ' Display message.
        If Response = vbOK Then ' User chose OK.
            ' ext_Click runs only on OK; Cancel, or closing the box, leads to the Exit Sub below
            ' with nothing done.
            ext_Click()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Clears the flag at the start of each print job, so a value left over from an earlier job
    ''' cannot stop EndPrint from saving.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintingPassedOK = False
    End Sub

    ''' <summary>
    ''' Saves the invoice lines to the database only when PrintingPassedOK is still False as
    ''' printing ends; if the flag is True, it returns at once.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        If PrintingPassedOK = True Then
            Exit Sub
        End If

        ' Totals start at zero, so with an empty grid the loop never runs and gt, tx and tx2 stay
        ' 0.
        gt = 0
        tx = 0
        tx2 = 0

        Dim line_no As Short
        Dim x As Integer
        Dim itmisd As String
        Dim price As Single
        Dim qty As Single
        Dim name As String
        Dim tax As Single
        Dim tax2 As Single
        Dim supply As Single
        Dim totes As Short

        totes = DataGridView1.RowCount
        x = 0
        QtyTotal = 0
        ' OpenCross is called before SQLConnectionString, SqlCommandString and TableString are
        ' used below, so it must run first.
        OpenCross()

        Dim SqlConnection3 As New SQLiteConnection(SQLConnectionString)
        Dim sqlcmd3 As New SQLiteCommand(SqlCommandString, SqlConnection3)

        SqlConnection3.Open()
        Try

        ' Row indexes run from 0 to RowCount - 1; with no rows, nothing is inserted and QtyTotal
        ' stays 0.
        While x <= DataGridView1.RowCount - 1

            ' The cell value is converted implicitly to Short, so an item number above 32767
            ' raises an overflow exception.
            line_no = DataGridView1.Rows(x).Cells("itemno").Value
            price = DataGridView1.Rows(x).Cells("price").Value
            qty = DataGridView1.Rows(x).Cells("qty").Value
            itmisd = DataGridView1.Rows(x).Cells("itemid").Value
            name = DataGridView1.Rows(x).Cells("description").Value
            tax = DataGridView1.Rows(x).Cells("tax").Value
            tax2 = DataGridView1.Rows(x).Cells("tax2").Value
            supply = DataGridView1.Rows(x).Cells("supply").Value
            ' x moves on before the insert, but lineid comes from the itemno cell and not from x,
            ' so gaps or repeats in itemno are kept as they are.
            x = x + 1

            ' FormatNumber rounds to Decimals1 places; for example, Text2 holding 3.456 with
            ' Decimals1 = 2 gives 3.46. These three values are the same on every pass, so only the
            ' last assignment counts.
            tx = FormatNumber(CSng(Text2.Text), Decimals1)
            tx2 = FormatNumber(CSng(Text8.Text), Decimals1)
            gt = FormatNumber(CSng(Text5.Text), Decimals1)
            ' Inserts one row per grid line into the table named by TableString. Every line shares
            ' the current invoiceid and customerid.
            Dim sqlcmd01 As New SQLiteCommand("INSERT INTO " & TableString & " (invoiceid,lineid,itemid,qty,supply,price,tax,tax2,customerid) VALUES (@invoiceid, @lineid, @itemid, @qty, @supply, @price, @tax, @tax2, @customerid)", SqlConnection3)
            sqlcmd01.Parameters.AddWithValue("@invoiceid", invoiceid)
            sqlcmd01.Parameters.AddWithValue("@lineid", line_no)
            sqlcmd01.Parameters.AddWithValue("@itemid", itmisd)
            sqlcmd01.Parameters.AddWithValue("@qty", qty)
            sqlcmd01.Parameters.AddWithValue("@supply", supply)
            sqlcmd01.Parameters.AddWithValue("@price", price)
            sqlcmd01.Parameters.AddWithValue("@tax", tax)
            sqlcmd01.Parameters.AddWithValue("@tax2", tax2)
            sqlcmd01.Parameters.AddWithValue("@customerid", customerid)
            sqlcmd01.ExecuteNonQuery()
            ' QtyTotal adds up the quantities of the saved lines; for example, rows with qty 2 and
            ' 1.5 leave it at 3.5.
            QtyTotal += qty
        End While
        ' All the inserts share this one connection, which is closed after the last row is
        ' written or when a row fails.
        Finally
            SqlConnection3.Close()
        End Try

    End Sub
End Class
