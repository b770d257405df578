Imports System.Data.SQLite

Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets UpgradeFrom, then runs two checks and shows Form23 only if either passes. The first
    ''' check passes if the signed-in employee's row has pass12 set. The second passes if LogIn
    ''' equals the stored manager password. Otherwise it shows an Access Denied box.
    ''' </summary>
    Private Sub FromVer229ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromVer229ToolStripMenuItem.Click

        ' UpgradeFrom is set before the checks run, so it holds 229 even when access is then
        ' denied.
        UpgradeFrom = 229
        ' OpenEmployee runs first, so TableString and the other form state read below are taken as
        ' OpenEmployee leaves them.
        OpenEmployee()

        ' Reset here because result is a form field and may still be True from an earlier menu
        ' action.
        result = False
        ' This local, always True here, is the value bound to @pass. The query therefore matches
        ' only rows whose EmpPass equals LogIn and whose pass12 compares equal to True.
        Dim pass As Boolean = True
        Dim Conn As New SQLiteConnection(SQLConnectionString)
        Dim MyDataReader As SQLiteDataReader
        Dim MyTable As DataTable
        Dim currentRow As DataRowView
        ' LogIn is passed as a parameter and matched against EmpPass, so the signed-in value is
        ' compared with the employee password column.
        Dim MyCommand As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", Conn)
        MyCommand.Parameters.AddWithValue("@LogIn", LogIn)
        MyCommand.Parameters.AddWithValue("@pass", pass)
        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        ' Once the DataTable is assigned, BindingSource1.Count is the number of employee rows that
        ' passed the filter.
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        ' Any matching row grants access. Two employees sharing one EmpPass, both with pass12 set,
        ' give Count 2 and the same outcome.
        If Me.BindingSource1.Count > 0 Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        ' The second check runs SqlCommandString as OpenSetupNT leaves it, and the code below
        ' needs that result to include a managerpass column.
        OpenSetupNT()

        Conn = New SQLiteConnection(SQLConnectionString)
        ' The first connection was closed above, so a new one is built for the second query.
        MyCommand = New SQLiteCommand(SqlCommandString, Conn)

        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        ' DataTable finds "managerpass" without regard to case, so it matches the ManagerPass
        ' column. Current is the first loaded row. If that query returns no rows, currentRow is
        ' Nothing and reading its Row throws. Example: LogIn "123" with no employee whose EmpPass
        ' is "123" fails the first check, but if the setup row's ManagerPass is "123", result
        ' becomes True here.
        If currentRow.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        ' Access is granted if either check passed. Calling Activate after Show brings the window
        ' forward even when it is already open.
        If result Then
            With Form23
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")

        End If


    End Sub

    ''' <summary>
    ''' Same two-step check as the 229 handler; only the value stored in UpgradeFrom, 23, differs.
    ''' </summary>
    Private Sub FromVer23ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromVer23ToolStripMenuItem.Click
        UpgradeFrom = 23
        OpenEmployee()

        result = False
        Dim pass As Boolean = True
        Dim Conn As New SQLiteConnection(SQLConnectionString)
        Dim MyDataReader As SQLiteDataReader
        Dim MyTable As DataTable
        Dim currentRow As DataRowView
        Dim MyCommand As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", Conn)
        MyCommand.Parameters.AddWithValue("@LogIn", LogIn)
        MyCommand.Parameters.AddWithValue("@pass", pass)
        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        If Me.BindingSource1.Count > 0 Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        OpenSetupNT()

        Conn = New SQLiteConnection(SQLConnectionString)
        MyCommand = New SQLiteCommand(SqlCommandString, Conn)

        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        If currentRow.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        If result Then
            With Form23
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")

        End If
    End Sub
    ''' <summary>
    ''' Same two-step check again, storing 232 in UpgradeFrom. A change to the permission rule has
    ''' to be repeated in every copy of this block.
    ''' </summary>
    Private Sub FromVer232ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromVer232ToolStripMenuItem.Click
        UpgradeFrom = 232
        OpenEmployee()

        result = False
        Dim pass As Boolean = True
        Dim Conn As New SQLiteConnection(SQLConnectionString)
        Dim MyDataReader As SQLiteDataReader
        Dim MyTable As DataTable
        Dim currentRow As DataRowView
        Dim MyCommand As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", Conn)
        MyCommand.Parameters.AddWithValue("@LogIn", LogIn)
        MyCommand.Parameters.AddWithValue("@pass", pass)
        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        If Me.BindingSource1.Count > 0 Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        OpenSetupNT()

        Conn = New SQLiteConnection(SQLConnectionString)
        MyCommand = New SQLiteCommand(SqlCommandString, Conn)

        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        If currentRow.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        If result Then
            With Form23
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")

        End If
    End Sub

    ''' <summary>
    ''' Same pass12 or manager-password check, but it sets no UpgradeFrom value and opens
    ''' DataRestorePoints on success.
    ''' </summary>
    Private Sub DataRestorePointsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataRestorePointsToolStripMenuItem.Click
        OpenEmployee()

        result = False
        Dim pass As Boolean = True
        Dim Conn As New SQLiteConnection(SQLConnectionString)
        Dim MyDataReader As SQLiteDataReader
        Dim MyTable As DataTable
        Dim currentRow As DataRowView
        Dim MyCommand As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", Conn)
        MyCommand.Parameters.AddWithValue("@LogIn", LogIn)
        MyCommand.Parameters.AddWithValue("@pass", pass)
        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        If Me.BindingSource1.Count > 0 Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        OpenSetupNT()

        Conn = New SQLiteConnection(SQLConnectionString)
        MyCommand = New SQLiteCommand(SqlCommandString, Conn)

        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        If currentRow.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        If result Then
            ' Only this target form differs from the upgrade handlers.
            With DataRestorePoints
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")

        End If
    End Sub

    ''' <summary>
    ''' Opens ChangeProcessor with no permission or password check, unlike the other menu actions
    ''' here.
    ''' </summary>
    Private Sub CreditCardProcessingSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreditCardProcessingSetupToolStripMenuItem.Click
        With ChangeProcessor
            .Show()
            .Activate()
            ' These visibility settings apply to ChangeProcessor's own buttons, not the same-named
            ' buttons declared on this form. They are set after Show, leaving Button1 visible and
            ' Button17 and Button18 hidden.
            .Button17.Visible = False
            .Button18.Visible = False
            .Button1.Visible = True
        End With


    End Sub

    ''' <summary>
    ''' Same pattern as the other gated actions, except the first query tests pass11. A different
    ''' employee flag, or the manager password, opens CCProcessingLog.
    ''' </summary>
    Private Sub CardProcessingTransactionLogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CardProcessingTransactionLogToolStripMenuItem.Click

        OpenEmployee()

        result = False
        Dim pass As Boolean = True
        Dim Conn As New SQLiteConnection(SQLConnectionString)
        Dim MyDataReader As SQLiteDataReader
        Dim MyTable As DataTable
        Dim currentRow As DataRowView
        ' pass11 is the only difference from the other handlers' queries. An employee with pass12
        ' set but not pass11 is denied unless LogIn matches managerpass.
        Dim MyCommand As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass11 = @pass", Conn)
        MyCommand.Parameters.AddWithValue("@LogIn", LogIn)
        MyCommand.Parameters.AddWithValue("@pass", pass)
        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        If Me.BindingSource1.Count > 0 Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        OpenSetupNT()

        Conn = New SQLiteConnection(SQLConnectionString)
        MyCommand = New SQLiteCommand(SqlCommandString, Conn)

        Conn.Open()
        MyDataReader = MyCommand.ExecuteReader()
        MyTable = New DataTable(TableString)
        MyTable.Load(MyDataReader)
        Me.BindingSource1.DataSource = MyTable
        currentRow = Me.BindingSource1.Current
        If currentRow.Row.Item("managerpass") = LogIn Then
            result = True
        End If
        MyDataReader.Close()
        Conn.Close()
        If result Then
            With CCProcessingLog
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the Setup table in the database at dbpath: rename it, create the new table, copy
    ''' the rows, drop the old table, then set DBver to 2.335. The copy fills every new column
    ''' except ModemPort, ModemATCommand1 and ModemAtCommand2, so every migrated row gets the
    ''' default 'none' for those three.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2335()
        ' Works on whichever database dbpath names; ExecuteUpgradeDB2335Local repeats the same
        ' steps against RM.db3 beside the executable.
        Dim ConnSTRING As String = "Data Source=" & dbpath & ";Password=rm321"
        Dim Conn As SQLiteConnection = New SQLiteConnection(ConnSTRING)

        ' Renaming keeps the old rows under SetupOld so the INSERT ... SELECT below can read them
        ' after the new Setup exists.
        Dim renameSetupTable As New SQLiteCommand("ALTER TABLE Setup RENAME TO SetupOld", Conn)
        ' Column defaults matter only for columns the copy does not fill, which here are the three
        ' modem columns.
        Dim createNewSetup As New SQLiteCommand("CREATE TABLE Setup (Pass text NOT NULL DEFAULT 0, CompanyName text NOT NULL DEFAULT 'Your Company Name Goes Here', CompanyPhone text NOT NULL DEFAULT '(000) 000-0000', CompanyAddress text NOT NULL DEFAULT 'Your Companys Address Goes Here', DatabasePath text NOT NULL DEFAULT 'none', ManagerPass text NOT NULL DEFAULT '123', register text NULL DEFAULT 1, location text NULL DEFAULT NY, Printer logical NOT NULL DEFAULT 1, CustInfo logical NOT NULL DEFAULT 1, Barcode integer NULL DEFAULT 13, endmsg text NOT NULL DEFAULT 'Thank you!', endmsg2 text NOT NULL DEFAULT 'Come Again!', endmsg3 text NOT NULL DEFAULT 'We appreciate your business!', curency text NOT NULL DEFAULT 'United States of America - Dollars - $', printeroff logical NOT NULL DEFAULT '0', logo text NOT NULL DEFAULT none, Drawer text NOT NULL DEFAULT none, CashDrawerString text NOT NULL DEFAULT none, BarcodeFont text NOT NULL DEFAULT '10/10/11/1/1/5160', tax1 text NOT NULL DEFAULT 'Tax', tax2 text NOT NULL DEFAULT none, InvNum integer NOT NULL DEFAULT 0, Language text NOT NULL DEFAULT English, CustNum integer NOT NULL DEFAULT 0, ReceiptPrinter text NULL DEFAULT none, ReportsPrinter text NULL DEFAULT none, BarcodePrinter text NULL DEFAULT none, KitchenPrinter text NOT NULL DEFAULT none, BarPrinter text NOT NULL DEFAULT none, bDayNote logical NOT NULL DEFAULT 0, bDayNoteDays integer NOT NULL DEFAULT 14, Ver text NOT NULL DEFAULT 2, HorizontalReceiptMargin integer NOT NULL DEFAULT 0, Decimals integer NOT NULL DEFAULT 2, PolePORT text NOT NULL DEFAULT none, PoleChars integer NOT NULL DEFAULT 20, CCProcessing text NOT NULL DEFAULT 'none', ScalePORT text NOT NULL DEFAULT 'none', AutoComplete logical NOT NULL DEFAULT 1, TaxCodependent logical NOT NULL DEFAULT 0, backup1 text NOT NULL DEFAULT 'C:\', ModemPort text NOT NULL DEFAULT 'none', ModemATCommand1 text NOT NULL DEFAULT 'none', ModemAtCommand2 text NOT NULL DEFAULT 'none', DBver text NOT NULL DEFAULT '2.335')", Conn)
        ' The SELECT names each column of SetupOld, so the old table must already have all of
        ' them, including DBver and backup1. If any is missing, the whole INSERT fails and copies
        ' nothing.
        Dim populateSetup As New SQLiteCommand("INSERT INTO Setup (Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, DBver, backup1) SELECT Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, DBver, backup1 FROM SetupOld", Conn)
        Dim dropOldSetup As New SQLiteCommand("DROP TABLE SetupOld", Conn)


        ' With no WHERE clause, every Setup row gets DBver 2.335, replacing the value copied from
        ' SetupOld.
        Dim updateVer As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", Conn)
        updateVer.Parameters.AddWithValue("@dbver", "2.335")

        ' All five commands share this one connection, and each runs in its own Try, so a failure
        ' skips only that step, except a failed copy, which ends the upgrade.
        Conn.Open()

        ' The other empty Catch blocks swallow every error, so later steps run. Example: if the
        ' INSERT fails, the upgrade stops there, SetupOld keeps the old rows and Setup is left
        ' empty.
        Try
            renameSetupTable.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            createNewSetup.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            populateSetup.ExecuteNonQuery()
        Catch ex As Exception
            Conn.Close()
            Exit Sub
        End Try

        ' This runs only when the copy succeeded, so SetupOld's rows are kept for another
        ' attempt otherwise.
        Try
            dropOldSetup.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            updateVer.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Conn.Close()
    End Sub

    ''' <summary>
    ''' Same rebuild and version stamp as ExecuteUpgradeDB2335, applied to RM.db3 in the
    ''' application's startup folder instead of the database at dbpath.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2335Local()
        ' Application.StartupPath has no trailing separator, so the backslash before RM.db3 is
        ' needed.
        Dim ConnSTRING As String = "Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321"
        Dim Conn As SQLiteConnection = New SQLiteConnection(ConnSTRING)

        Dim renameSetupTable As New SQLiteCommand("ALTER TABLE Setup RENAME TO SetupOld", Conn)
        Dim createNewSetup As New SQLiteCommand("CREATE TABLE Setup (Pass text NOT NULL DEFAULT 0, CompanyName text NOT NULL DEFAULT 'Your Company Name Goes Here', CompanyPhone text NOT NULL DEFAULT '(000) 000-0000', CompanyAddress text NOT NULL DEFAULT 'Your Companys Address Goes Here', DatabasePath text NOT NULL DEFAULT 'none', ManagerPass text NOT NULL DEFAULT '123', register text NULL DEFAULT 1, location text NULL DEFAULT NY, Printer logical NOT NULL DEFAULT 1, CustInfo logical NOT NULL DEFAULT 1, Barcode integer NULL DEFAULT 13, endmsg text NOT NULL DEFAULT 'Thank you!', endmsg2 text NOT NULL DEFAULT 'Come Again!', endmsg3 text NOT NULL DEFAULT 'We appreciate your business!', curency text NOT NULL DEFAULT 'United States of America - Dollars - $', printeroff logical NOT NULL DEFAULT '0', logo text NOT NULL DEFAULT none, Drawer text NOT NULL DEFAULT none, CashDrawerString text NOT NULL DEFAULT none, BarcodeFont text NOT NULL DEFAULT '10/10/11/1/1/5160', tax1 text NOT NULL DEFAULT 'Tax', tax2 text NOT NULL DEFAULT none, InvNum integer NOT NULL DEFAULT 0, Language text NOT NULL DEFAULT English, CustNum integer NOT NULL DEFAULT 0, ReceiptPrinter text NULL DEFAULT none, ReportsPrinter text NULL DEFAULT none, BarcodePrinter text NULL DEFAULT none, KitchenPrinter text NOT NULL DEFAULT none, BarPrinter text NOT NULL DEFAULT none, bDayNote logical NOT NULL DEFAULT 0, bDayNoteDays integer NOT NULL DEFAULT 14, Ver text NOT NULL DEFAULT 2, HorizontalReceiptMargin integer NOT NULL DEFAULT 0, Decimals integer NOT NULL DEFAULT 2, PolePORT text NOT NULL DEFAULT none, PoleChars integer NOT NULL DEFAULT 20, CCProcessing text NOT NULL DEFAULT 'none', ScalePORT text NOT NULL DEFAULT 'none', AutoComplete logical NOT NULL DEFAULT 1, TaxCodependent logical NOT NULL DEFAULT 0, backup1 text NOT NULL DEFAULT 'C:\', ModemPort text NOT NULL DEFAULT 'none', ModemATCommand1 text NOT NULL DEFAULT 'none', ModemAtCommand2 text NOT NULL DEFAULT 'none', DBver text NOT NULL DEFAULT '2.335')", Conn)
        Dim populateSetup As New SQLiteCommand("INSERT INTO Setup (Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, DBver, backup1) SELECT Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, DBver, backup1 FROM SetupOld", Conn)
        Dim dropOldSetup As New SQLiteCommand("DROP TABLE SetupOld", Conn)


        Dim updateVer As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", Conn)
        updateVer.Parameters.AddWithValue("@dbver", "2.335")

        Conn.Open()

        Try
            renameSetupTable.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            createNewSetup.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            populateSetup.ExecuteNonQuery()
        Catch ex As Exception
            Conn.Close()
            Exit Sub
        End Try

        Try
            dropOldSetup.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            updateVer.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Conn.Close()
    End Sub



    ''' <summary>
    ''' Rebuilds the Employee table at dbpath the same way, adding a Pass13 flag and an EmpNumber
    ''' primary key, then sets Setup's DBver to 2.336. Each step again runs in its own Try; a
    ''' failed copy ends the upgrade.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2336()
        Dim ConnSTRING As String = "Data Source=" & dbpath & ";Password=rm321"
        Dim Conn As SQLiteConnection = New SQLiteConnection(ConnSTRING)

        Dim renameEmployeeTable As New SQLiteCommand("ALTER TABLE Employee RENAME TO EmployeeOld", Conn)
        ' The PRIMARY KEY on EmpNumber means the copy needs unique employee numbers in
        ' EmployeeOld.
        Dim createNewEmployee As New SQLiteCommand("CREATE TABLE Employee (EmpNumber text NOT NULL DEFAULT 'none', EmpFN text NOT NULL DEFAULT 'none', EmpLN text NOT NULL DEFAULT 'none', Hourly logical NOT NULL DEFAULT '0', Commision logical NOT NULL DEFAULT '0', Dednotes text NOT NULL DEFAULT 'none', Deduction1 real NOT NULL DEFAULT '0', Deduction2 real NOT NULL DEFAULT '0', Deduction3 real NOT NULL DEFAULT '0', Payrate real NOT NULL DEFAULT '0', EmpPass text NOT NULL DEFAULT 'none', Pass1 logical NOT NULL DEFAULT '0', Pass2 logical NOT NULL DEFAULT '0', Pass3 logical NOT NULL DEFAULT '0', Pass4 logical NOT NULL DEFAULT '0', Pass5 logical NOT NULL DEFAULT '0', Pass6 logical NOT NULL DEFAULT '0', Pass7 logical NOT NULL DEFAULT '0', Pass8 logical NOT NULL DEFAULT '0', Pass9 logical NOT NULL DEFAULT '0', Pass10 logical NOT NULL DEFAULT '0', Pass11 logical NOT NULL DEFAULT '0', Pass12 logical NOT NULL DEFAULT '0', Pass13 logical NOT NULL DEFAULT '0', Street text NOT NULL DEFAULT 'none', City text NOT NULL DEFAULT 'none', State text NOT NULL DEFAULT 'none', Zip text NOT NULL DEFAULT 'none', Home text NOT NULL DEFAULT 'none', Cell text NOT NULL DEFAULT 'none', Hire text NOT NULL DEFAULT 'none', Birth text NOT NULL DEFAULT 'none', email text NOT NULL DEFAULT 'none', comments text NOT NULL DEFAULT 'none', PRIMARY KEY('EmpNumber'))", Conn)
        ' Pass13 appears in neither column list, so every migrated employee gets Pass13 = '0'. If
        ' two old rows share an EmpNumber, the statement fails on the key constraint and inserts
        ' none of the rows.
        Dim populateEmployee As New SQLiteCommand("INSERT INTO Employee (EmpNumber, EmpFN, EmpLN, Hourly, Commision, Dednotes, Deduction1, Deduction2, Deduction3, Payrate, EmpPass, Pass1, Pass2, Pass3, Pass4, Pass5, Pass6, Pass7, Pass8, Pass9, Pass10, Pass11,  Pass12, Street, City, State, Zip, Home, Cell, Hire, Birth, email, comments) SELECT EmpNumber, EmpFN , EmpLN , Hourly , Commision, Dednotes , Deduction1 , Deduction2 , Deduction3 , Payrate , EmpPass , Pass1 , Pass2 , Pass3 , Pass4 , Pass5 , Pass6 , Pass7 , Pass8 , Pass9 , Pass10 , Pass11 , Pass12 , Street , City , State , Zip , Home , Cell , Hire , Birth , email , comments  FROM EmployeeOld", Conn)
        Dim dropOldEmployee As New SQLiteCommand("DROP TABLE EmployeeOld", Conn)


        ' The version is written to Setup even though only Employee was rebuilt, and it is not
        ' written when the copy failed.
        Dim updateVer As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", Conn)
        updateVer.Parameters.AddWithValue("@dbver", "2.336")

        Conn.Open()

        Try
            renameEmployeeTable.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            createNewEmployee.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            populateEmployee.ExecuteNonQuery()
        Catch ex As Exception
            Conn.Close()
            Exit Sub
        End Try

        Try
            ' As in the Setup upgrade, this drop runs only after a successful copy. If the copy
            ' failed, the upgrade stopped above and EmployeeOld keeps its rows.
            dropOldEmployee.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            updateVer.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Conn.Close()
    End Sub


End Class
