Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports cipeinet
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Data.SQLite
Imports System.Net
Imports System.Management


Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Employee so that EmpNumber is its primary key and every column is NOT NULL with a
    ''' default, then marks the database as 2.336. It works on RM.db3 beside the executable, not on
    ''' dbpath.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2336Local()

        Dim constr As String = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        Dim conn As New SQLiteConnection(constr)

        ' The four Employee steps depend on this order: the rename frees the name Employee, the
        ' create reuses that name, the copy reads EmployeeOld, and only then is EmployeeOld
        ' dropped.
        Dim cmd1 As New SQLiteCommand("ALTER TABLE Employee RENAME TO EmployeeOld", conn)
        Dim cmd2 As New SQLiteCommand("CREATE TABLE Employee (EmpNumber text NOT NULL DEFAULT 'none', EmpFN text NOT NULL DEFAULT 'none', EmpLN text NOT NULL DEFAULT 'none', Hourly logical NOT NULL DEFAULT '0', Commision logical NOT NULL DEFAULT '0', Dednotes text NOT NULL DEFAULT 'none', Deduction1 real NOT NULL DEFAULT '0', Deduction2 real NOT NULL DEFAULT '0', Deduction3 real NOT NULL DEFAULT '0', Payrate real NOT NULL DEFAULT '0', EmpPass text NOT NULL DEFAULT 'none', Pass1 logical NOT NULL DEFAULT '0', Pass2 logical NOT NULL DEFAULT '0', Pass3 logical NOT NULL DEFAULT '0', Pass4 logical NOT NULL DEFAULT '0', Pass5 logical NOT NULL DEFAULT '0', Pass6 logical NOT NULL DEFAULT '0', Pass7 logical NOT NULL DEFAULT '0', Pass8 logical NOT NULL DEFAULT '0', Pass9 logical NOT NULL DEFAULT '0', Pass10 logical NOT NULL DEFAULT '0', Pass11 logical NOT NULL DEFAULT '0', Pass12 logical NOT NULL DEFAULT '0', Pass13 logical NOT NULL DEFAULT '0', Street text NOT NULL DEFAULT 'none', City text NOT NULL DEFAULT 'none', State text NOT NULL DEFAULT 'none', Zip text NOT NULL DEFAULT 'none', Home text NOT NULL DEFAULT 'none', Cell text NOT NULL DEFAULT 'none', Hire text NOT NULL DEFAULT 'none', Birth text NOT NULL DEFAULT 'none', email text NOT NULL DEFAULT 'none', comments text NOT NULL DEFAULT 'none', PRIMARY KEY('EmpNumber'))", conn)
        ' Pass13 is missing from both column lists, so every copied row gets that column's default
        ' '0'. Because EmpNumber is now the primary key, two old rows with the same EmpNumber make
        ' the whole INSERT ... SELECT fail, and then no rows are copied.
        Dim cmd3 As New SQLiteCommand("INSERT INTO Employee (EmpNumber, EmpFN, EmpLN, Hourly, Commision, Dednotes, Deduction1, Deduction2, Deduction3, Payrate, EmpPass, Pass1, Pass2, Pass3, Pass4, Pass5, Pass6, Pass7, Pass8, Pass9, Pass10, Pass11,  Pass12, Street, City, State, Zip, Home, Cell, Hire, Birth, email, comments) SELECT EmpNumber, EmpFN , EmpLN , Hourly , Commision, Dednotes , Deduction1 , Deduction2 , Deduction3 , Payrate , EmpPass , Pass1 , Pass2 , Pass3 , Pass4 , Pass5 , Pass6 , Pass7 , Pass8 , Pass9 , Pass10 , Pass11 , Pass12 , Street , City , State , Zip , Home , Cell , Hire , Birth , email , comments  FROM EmployeeOld", conn)
        Dim cmd4 As New SQLiteCommand("DROP TABLE EmployeeOld", conn)

        ' There is no WHERE clause, so every row in Setup gets dbver set to the string '2.336'.
        Dim cmdupgradeto As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", conn)
        cmdupgradeto.Parameters.AddWithValue("@dbver", "2.336")


        ' One connection serves every statement. No transaction is begun, so each statement
        ' commits on its own, and a failure part way leaves the earlier steps applied.
        conn.Open()

        ' Each step has its own empty Catch. An error in one step, such as renaming when
        ' EmployeeOld already exists, is discarded, and the later steps and the version stamp
        ' still run, except that EmployeeOld is not dropped when the copy fails.
        Try
            cmd1.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        Try
            cmd2.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Dim empCopied As Boolean = False
        Try
            cmd3.ExecuteNonQuery()
            empCopied = True
        Catch ex As Exception

        End Try

        Try
            If empCopied Then cmd4.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdupgradeto.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Close sits outside any Try, so an exception from Open leaves the method before this
        ' point.
        conn.Close()

    End Sub

    ''' <summary>
    ''' Applies the 2.337 schema to the database at dbpath. Cross gains Supply and a composite key,
    ''' SalesGrid is recreated empty with Supply, MerchantWARE gains Genius and IPAddress,
    ''' CCTransactionLog gains TransactionType and PaymentType, and dbver becomes 2.337.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2337()

        Dim constr As String = "Data Source=" + dbpath + ";Password=rm321"
        Dim conn As New SQLiteConnection(constr)

        Dim cmd5 As New SQLiteCommand("ALTER TABLE Cross RENAME TO CrossOld", conn)

        ' InvoiceID and LineID together form the primary key, so a given LineID can appear only
        ' once within an invoice.
        Dim cmd6 As New SQLiteCommand("CREATE TABLE Cross (InvoiceID integer NOT NULL DEFAULT 0, LineID integer NOT NULL DEFAULT 0, ItemID text NOT NULL DEFAULT none, CustomerID integer NOT NULL DEFAULT 0, Supply real NOT NULL DEFAULT 0, Price real NOT NULL DEFAULT 0, Qty real NOT NULL DEFAULT 0, Tax real NOT NULL DEFAULT 0, Tax2 real NOT NULL DEFAULT 0, PRIMARY KEY('InvoiceID','LineID'))", conn)

        ' Supply is filled from Inventory.SupplyPrice through a left join on ItemID. A line
        ' whose ItemID has no Inventory row is copied with Supply 0. An ItemID listed twice in Inventory
        ' produces two rows with the same key, which makes the whole statement fail. Example:
        ' CrossOld (InvoiceID 5, LineID 1, ItemID 'A') with Inventory 'A' at SupplyPrice 2.5
        ' becomes a Cross row with Supply 2.5.
        Dim cmd7 As New SQLiteCommand("INSERT INTO Cross (invoiceid, LineID, ItemID, customerid, Supply, Price, Qty, Tax, Tax2) SELECT CrossOld.InvoiceID, CrossOld.LineID , CrossOld.ItemID , CrossOld.CustomerID , IFNULL(Inventory.SupplyPrice, 0) , CrossOld.Price , CrossOld.Qty , CrossOld.Tax , CrossOld.Tax2  FROM CrossOld LEFT JOIN Inventory ON Inventory.ItemID=CrossOld.ItemID", conn)

        ' This drop runs only when the copy above succeeded, so CrossOld is kept if the copy
        ' fails.
        Dim cmd8 As New SQLiteCommand("DROP TABLE CrossOld", conn)

        'sales grid
        Dim cmd9 As New SQLiteCommand("DROP TABLE SalesGrid", conn)
        ' SalesGrid is dropped and recreated rather than migrated, so any rows in it are
        ' discarded. ItemNo, as integer primary key, becomes SQLite's rowid alias.
        Dim cmdnewsg As New SQLiteCommand("CREATE TABLE SalesGrid (ItemNo integer primary key NOT NULL DEFAULT '0', Description text NULL DEFAULT 'none', ItemID text NULL DEFAULT 'none', Qty real NOT NULL DEFAULT '0', price real NOT NULL DEFAULT '0', tax real NOT NULL DEFAULT '0', tax2 real NOT NULL DEFAULT '0', Supply real NOT NULL DEFAULT '0')", conn)

        'merchantwareog
        Dim cmdog As New SQLiteCommand("ALTER TABLE MerchantWARE RENAME TO MerchantWAREOld", conn)

        ' SiteID becomes the primary key. Genius and IPAddress are the new columns.
        Dim cmdcreatenewmw As New SQLiteCommand("CREATE TABLE MerchantWARE (SiteID text NOT NULL DEFAULT 'none', AccountName text NOT NULL DEFAULT 'none', ForcedDuplicates logical NOT NULL DEFAULT '0', Key1 text NOT NULL DEFAULT 'none', Genius logical NOT NULL DEFAULT '0', IPAddress text NOT NULL DEFAULT 'none', PRIMARY KEY('SiteID'))", conn)

        ' Only the four existing columns are copied, so every migrated row gets Genius '0' and
        ' IPAddress 'none' from the defaults.
        Dim cmdinsertnewmw As New SQLiteCommand("INSERT INTO MerchantWARE (SiteID, AccountName, ForcedDuplicates, Key1) SELECT SiteID, AccountName, ForcedDuplicates, Key1 FROM MerchantWAREOld", conn)

        Dim cmdkillmwog As New SQLiteCommand("DROP TABLE MerchantWAREOld", conn)

        'cctranslog
        Dim cmdccog As New SQLiteCommand("ALTER TABLE CCTransactionLog RENAME TO CCTransactionLogOld", conn)

        ' DT defaults to current_timestamp, so an insert that omits DT records the time of the
        ' insert. TransactionType and PaymentType are the added columns.
        Dim cmdnewcclog As New SQLiteCommand("CREATE TABLE CCTransactionLog (DT datetime NULL DEFAULT current_timestamp, Integration text NULL DEFAULT 'none', MerchantID text NULL DEFAULT 'none', UserID text NULL DEFAULT 'none', Amount text NULL DEFAULT 'none', Invoice text NULL DEFAULT 'none', Employee text NULL DEFAULT 'none', Last4Digits text NULL DEFAULT 'none', TransactionType text NULL DEFAULT 'none', PaymentType text NULL DEFAULT 'none', Approval text NULL DEFAULT 'none', ErrorCode text NULL DEFAULT 'none', ErrorMessage text NULL DEFAULT 'none')", conn)

        ' TransactionType and PaymentType are left out of the copy, so old log rows read 'none'
        ' for both. The remaining columns are copied one to one.
        Dim cmdinsertintonewcclog As New SQLiteCommand("INSERT INTO CCTransactionLog (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, ErrorCode, ErrorMessage) SELECT DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, ErrorCode, ErrorMessage FROM CCTransactionLogOld", conn)

        Dim cmddroworigcclog As New SQLiteCommand("DROP TABLE CCTransactionLogOld", conn)

        ' The version is stamped last, after all table steps, and applies to every Setup row.
        Dim cmdupgradeto As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", conn)
        cmdupgradeto.Parameters.AddWithValue("@dbver", "2.337")

        ' Statements run grouped by table in this order: Cross, SalesGrid, MerchantWARE,
        ' CCTransactionLog, then the version.
        conn.Open()

        ' Each statement's error is swallowed, so a missing or already renamed table does not
        ' block the tables that follow.
        Try
            cmd5.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        Try
            cmd6.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Dim crossCopied As Boolean = False
        Try
            cmd7.ExecuteNonQuery()
            crossCopied = True
        Catch ex As Exception

        End Try

        Try
            If crossCopied Then cmd8.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' DROP without IF EXISTS fails when SalesGrid is absent. The Catch lets the create that
        ' follows still run.
        Try
            cmd9.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdnewsg.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        Try
            cmdog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdcreatenewmw.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Dim mwCopied As Boolean = False
        Try
            cmdinsertnewmw.ExecuteNonQuery()
            mwCopied = True
        Catch ex As Exception

        End Try

        Try
            If mwCopied Then cmdkillmwog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdccog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdnewcclog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdinsertintonewcclog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmddroworigcclog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdupgradeto.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Closing here sits outside any Try, as in the other upgrades.
        conn.Close()

    End Sub

    ''' <summary>
    ''' Runs the same 2.337 steps in the same order as ExecuteUpgradeDB2337, but against RM.db3 in
    ''' the startup folder instead of dbpath. Any change to the SQL in one method must be repeated
    ''' in the other to keep both files on the same schema.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2337Local()

        Dim constr As String = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        Dim conn As New SQLiteConnection(constr)

        Dim cmd5 As New SQLiteCommand("ALTER TABLE Cross RENAME TO CrossOld", conn)

        Dim cmd6 As New SQLiteCommand("CREATE TABLE Cross (InvoiceID integer NOT NULL DEFAULT 0, LineID integer NOT NULL DEFAULT 0, ItemID text NOT NULL DEFAULT none, CustomerID integer NOT NULL DEFAULT 0, Supply real NOT NULL DEFAULT 0, Price real NOT NULL DEFAULT 0, Qty real NOT NULL DEFAULT 0, Tax real NOT NULL DEFAULT 0, Tax2 real NOT NULL DEFAULT 0, PRIMARY KEY('InvoiceID','LineID'))", conn)

        ' This uses the same left join as the dbpath version: lines with no Inventory match are
        ' carried over with Supply 0, and otherwise Supply comes from SupplyPrice.
        Dim cmd7 As New SQLiteCommand("INSERT INTO Cross (invoiceid, LineID, ItemID, customerid, Supply, Price, Qty, Tax, Tax2) SELECT CrossOld.InvoiceID, CrossOld.LineID , CrossOld.ItemID , CrossOld.CustomerID , IFNULL(Inventory.SupplyPrice, 0) , CrossOld.Price , CrossOld.Qty , CrossOld.Tax , CrossOld.Tax2  FROM CrossOld LEFT JOIN Inventory ON Inventory.ItemID=CrossOld.ItemID", conn)

        Dim cmd8 As New SQLiteCommand("DROP TABLE CrossOld", conn)

        'sales grid
        Dim cmd9 As New SQLiteCommand("DROP TABLE SalesGrid", conn)
        ' SalesGrid starts empty after this create, because nothing is copied into it.
        Dim cmdnewsg As New SQLiteCommand("CREATE TABLE SalesGrid (ItemNo integer primary key NOT NULL DEFAULT '0', Description text NULL DEFAULT 'none', ItemID text NULL DEFAULT 'none', Qty real NOT NULL DEFAULT '0', price real NOT NULL DEFAULT '0', tax real NOT NULL DEFAULT '0', tax2 real NOT NULL DEFAULT '0', Supply real NOT NULL DEFAULT '0')", conn)

        'merchantwareog
        Dim cmdog As New SQLiteCommand("ALTER TABLE MerchantWARE RENAME TO MerchantWAREOld", conn)

        Dim cmdcreatenewmw As New SQLiteCommand("CREATE TABLE MerchantWARE (SiteID text NOT NULL DEFAULT 'none', AccountName text NOT NULL DEFAULT 'none', ForcedDuplicates logical NOT NULL DEFAULT '0', Key1 text NOT NULL DEFAULT 'none', Genius logical NOT NULL DEFAULT '0', IPAddress text NOT NULL DEFAULT 'none', PRIMARY KEY('SiteID'))", conn)

        ' Genius and IPAddress take their defaults on every copied row.
        Dim cmdinsertnewmw As New SQLiteCommand("INSERT INTO MerchantWARE (SiteID, AccountName, ForcedDuplicates, Key1) SELECT SiteID, AccountName, ForcedDuplicates, Key1 FROM MerchantWAREOld", conn)

        Dim cmdkillmwog As New SQLiteCommand("DROP TABLE MerchantWAREOld", conn)

        'cctranslog
        Dim cmdccog As New SQLiteCommand("ALTER TABLE CCTransactionLog RENAME TO CCTransactionLogOld", conn)

        Dim cmdnewcclog As New SQLiteCommand("CREATE TABLE CCTransactionLog (DT datetime NULL DEFAULT current_timestamp, Integration text NULL DEFAULT 'none', MerchantID text NULL DEFAULT 'none', UserID text NULL DEFAULT 'none', Amount text NULL DEFAULT 'none', Invoice text NULL DEFAULT 'none', Employee text NULL DEFAULT 'none', Last4Digits text NULL DEFAULT 'none', TransactionType text NULL DEFAULT 'none', PaymentType text NULL DEFAULT 'none', Approval text NULL DEFAULT 'none', ErrorCode text NULL DEFAULT 'none', ErrorMessage text NULL DEFAULT 'none')", conn)

        ' TransactionType and PaymentType read 'none' on every copied row.
        Dim cmdinsertintonewcclog As New SQLiteCommand("INSERT INTO CCTransactionLog (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, ErrorCode, ErrorMessage) SELECT DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, ErrorCode, ErrorMessage FROM CCTransactionLogOld", conn)

        Dim cmddroworigcclog As New SQLiteCommand("DROP TABLE CCTransactionLogOld", conn)

        Dim cmdupgradeto As New SQLiteCommand("UPDATE Setup SET dbver = @dbver", conn)
        cmdupgradeto.Parameters.AddWithValue("@dbver", "2.337")

        ' Errors are swallowed statement by statement here as well. The order still matters,
        ' because each copy reads the Old table that its rename created.
        conn.Open()

        Try
            cmd5.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        Try
            cmd6.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Dim crossCopied As Boolean = False
        Try
            cmd7.ExecuteNonQuery()
            crossCopied = True
        Catch ex As Exception

        End Try

        Try
            If crossCopied Then cmd8.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmd9.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdnewsg.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        Try
            cmdog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdcreatenewmw.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Dim mwCopied As Boolean = False
        Try
            cmdinsertnewmw.ExecuteNonQuery()
            mwCopied = True
        Catch ex As Exception

        End Try

        Try
            If mwCopied Then cmdkillmwog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdccog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdnewcclog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmdinsertintonewcclog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmddroworigcclog.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' This runs even if every table step failed, so dbver can read 2.337 whatever state the
        ' tables are in.
        Try
            cmdupgradeto.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        conn.Close()

    End Sub

    ''' <summary>
    ''' Checks the manager password, then opens the gift-card mode of the processor named by
    ''' CCProcessing. If no known processor is named, it sends the user to processor setup instead.
    ''' </summary>
    Private Sub GiftCardsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GiftCardsToolStripMenuItem.Click

        ' OpenSetupNT runs before SQLConnectionString, SqlCommandString and TableString are read
        ' below.
        OpenSetupNT()
        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString, conn)
        Dim dt As DataTable
        Dim reader As SQLiteDataReader
        Dim drv As DataRowView

        conn.Open()

        reader = cmd.ExecuteReader
        ' dt.Load reads every row from the reader into a table named by TableString.
        dt = New DataTable(TableString)
        dt.Load(reader)

        BindingSource1.DataSource = dt

        ' After a new DataSource is assigned, the BindingSource sits on the first row, so only
        ' that row's managerpass is checked. An empty result leaves drv as Nothing, and the next
        ' line then throws.
        drv = BindingSource1.Current
        ' This is a late-bound comparison of the stored managerpass with LogIn. A match sets
        ' result to True, and a mismatch leaves result as it was.
        If drv.Row("managerpass") = LogIn Then
            result = True
        End If

        ' The reader and connection are closed before any dialog opens, so the database is not
        ' held open while a modal form is shown.
        reader.Close()
        conn.Close()


        If result = True Then
            ' Each branch hides that form's print, search, navigation or void buttons and relabels
            ' its exit button as Main Menu. It also makes the card and amount boxes editable, then
            ' shows the form modally. CCProcessing must equal one of these strings exactly.
            If CCProcessing = "X-Charge" Then
                With XCHARGE
                    .Button17.Visible = False   'print
                    .Button10.Visible = False   'send
                    .Button18.Visible = False   'search all
                    .Button19.Visible = False   'search day
                    .Button20.Visible = False   'search week
                    .Button21.Visible = False   'search month
                    .Button8.Visible = False    'previous
                    .Button5.Visible = False    'next
                    .Button7.Visible = False    'void
                    .Button22.Text = "Main Menu"
                    .Text3.ReadOnly = False
                    .TextAmount.ReadOnly = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "MerchantWARE" Then
                With MerchantWARE
                    .Button3.Visible = False    'next
                    .Button5.Visible = False    'print
                    .Button17.Visible = False   'search all
                    .Button19.Visible = False   'search month
                    .Button10.Visible = False   'void
                    .Button18.Text = "Main Menu"
                    .Text3.ReadOnly = False
                    .TextAmount.ReadOnly = False
                    ' The MerchantWARE form is also widened to 798 pixels.
                    .Width = 798
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "ChargeItPro" Then
                With ChargeItPro
                    .Button5.Visible = False    'next
                    .Button8.Visible = False    'prior
                    .Button17.Visible = False   'print
                    .Button18.Visible = False   'search month
                    .Button19.Visible = False   'search week
                    .Button20.Visible = False   'search day
                    .Button21.Visible = False   'search all
                    .Text3.ReadOnly = False
                    .TextAmount.ReadOnly = False
                    .Button22.Text = "Main Menu"
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "Mercury" Then
                With MercuryPay
                    .Button17.Visible = False   'print
                    .Button18.Visible = False   'search month
                    .Button19.Visible = False   'search week
                    .Button9.Visible = False   'search day
                    .Button20.Visible = False   'search all
                    .Button21.Visible = False   'settings
                    .Button8.Visible = False    'prior
                    .Button7.Visible = False    'next
                    .Button22.Text = "Main Menu"
                    .Text3.ReadOnly = False
                    .TextAmount.ReadOnly = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "Mercury2" Then
                With MercuryPay2
                    .Button17.Visible = False   'print
                    .Button13.Visible = False   'search all
                    .Button2.Visible = False   'search month
                    .Button19.Visible = False   'search week
                    .Button9.Visible = False   'void
                    .Button21.Visible = False   'search day
                    .Button8.Visible = False    'next
                    .Button7.Visible = False    'prior
                    .Button22.Text = "Main Menu"
                    ' Mercury2 takes the card entry in TextBox1, where the other forms use Text3.
                    .TextBox1.ReadOnly = False
                    .TextAmount.ReadOnly = False
                    .ShowDialog()
                End With
            Else
                ' Reached when CCProcessing matches none of the five processor names.
                MsgBox("Please select a Gift Card Processor first." & vbCrLf & _
                        "X-Charge, MerchantWare, ChargeItPro and Mercury offer GIFT card processing.", _
                        MsgBoxStyle.Information, _
                        "Information")
                ' Calls the setup menu handler directly, passing its menu item as sender, so
                ' processor setup opens right after the message.
                Call CreditCardProcessingSetupToolStripMenuItem_Click(CreditCardProcessingSetupToolStripMenuItem, New System.EventArgs)
            End If

        Else
            ' Reached when result is still False after the password check.
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

End Class
