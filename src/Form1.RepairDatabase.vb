Imports System.Text.RegularExpressions
Imports System.Windows.Forms.ListViewItem
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Web
Imports System.Web.HttpUtility
Imports Microsoft.Office.Interop.Word
Imports System.IO
Imports System.Net.WebRequestMethods
Imports System.Data.SQLite
Imports SIM
Imports Newtonsoft.Json
Imports System.Drawing.Printing

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs every repair section in a fixed order, opening a fresh connection on
    ''' Module1.SQLConnectionString after the matching Module1.Open… call. Each section probes first
    ''' and only writes when its probe finds something to repair. Errors are shown in a message box
    ''' and the run moves on, so one failing section never stops the later ones.
    ''' </summary>
    Sub RepairDatabase()
        ' Despite its name, this receives Setup.dbver in section 8.3 and decides whether section 9
        ' runs; if that read never succeeds it stays "0", Val gives 0, and the DeletedOrders
        ' rebuild runs.
        Dim myInvNum As String = "0"

        ' clear pools
        Try
            ' A failure here is swallowed on purpose so the repair still goes ahead with whatever
            ' pools remain.
            System.Data.SQLite.SQLiteConnection.ClearAllPools() ' guarentees no file locking is being held
        Catch
        End Try

        ' The Open call comes before the connection is created, and each section repeats this
        ' pairing before touching its own table.
        Module1.OpenInventory()

        Using cnSetup1 As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cnSetup1.Open()

            '
            ' 1) Database Repair: Inventory - enforce unique, trimed, uppercase ItemIDs
            '

            ' busy tune
            Using cmd0 As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnSetup1)
                ' busy_timeout is a per-connection setting, so every new connection below sets it
                ' again; SQLite then waits up to 15000 ms for a lock instead of failing at once
                ' with a busy error.
                cmd0.ExecuteNonQuery()
            End Using

            ' Both probes stop at the first matching row thanks to LIMIT 1, and Nothing is passed
            ' because no transaction is open yet; when both return False the section writes
            ' nothing.
            Dim hasDupsInv As Boolean = ExistsRow(cnSetup1,
            "SELECT 1 FROM Inventory GROUP BY TRIM(UPPER(ItemID)) HAVING COUNT(*) > 1 LIMIT 1;", Nothing)

            ' TRIM(UPPER(x)) equals UPPER(TRIM(x)), so a row counts as untidy when it has any
            ' lower-case letter or any leading or trailing space; NULL ItemIDs are excluded
            ' because NULL <> anything is not true.
            Dim hasUntrimmedInv As Boolean = ExistsRow(cnSetup1,
            "SELECT 1 FROM Inventory WHERE ItemID IS NOT NULL AND ItemID <> TRIM(UPPER(ItemID)) LIMIT 1;", Nothing)

            If hasDupsInv OrElse hasUntrimmedInv Then
                ' Deduplication and normalization share one transaction, and deduplication runs
                ' first, so the UPDATE below touches at most one surviving row per normalized key.
                Using tx As System.Data.SQLite.SQLiteTransaction = cnSetup1.BeginTransaction()
                    ' Remove duplicate ItemIDs AFTER trim/upper normalization
                    If hasDupsInv Then
                        Try
                            Using cmd As New System.Data.SQLite.SQLiteCommand(cnSetup1)
                                cmd.Transaction = tx

                                ' Create/empty temp keep-set (dropped at end)
                                cmd.CommandText = "CREATE TEMP TABLE IF NOT EXISTS _KeepRows (rid INTEGER);"
                                ' CREATE ... IF NOT EXISTS followed by DELETE leaves an empty
                                ' keep-set even when a _KeepRows table is already present on this
                                ' connection.
                                cmd.ExecuteNonQuery()
                                cmd.CommandText = "DELETE FROM _KeepRows;"
                                cmd.ExecuteNonQuery()

                                ' Keep one row per TRIM(UPPER(ItemID))
                                cmd.CommandText =
                                "INSERT INTO _KeepRows (rid) " &
                                "SELECT MIN(rowid) FROM Inventory GROUP BY TRIM(UPPER(ItemID));"
                                ' Example: rowids 3 'abc ', 7 'ABC' and 9 ' Abc' all group under
                                ' 'ABC', so only rowid 3 goes into _KeepRows. GROUP BY also places
                                ' all NULL ItemIDs in one group, so exactly one NULL row survives.
                                cmd.ExecuteNonQuery()

                                ' Delete everything else
                                cmd.CommandText =
                                "DELETE FROM Inventory WHERE rowid NOT IN (SELECT rid FROM _KeepRows);"
                                ' Every row whose rowid was not chosen above is removed; in the
                                ' example, rowids 7 and 9 go and rowid 3 stays with its original
                                ' text until the UPDATE below.
                                cmd.ExecuteNonQuery()

                                cmd.CommandText = "DROP TABLE _KeepRows;"
                                cmd.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                            ' A failure is only reported; the normalization step still runs and
                            ' tx.Commit is still reached, so whatever succeeded inside the
                            ' transaction is kept.
                            MsgBox("Database Repair: Failed while removing duplicate Inventory ItemIDs." & vbCrLf & ex.Message,
                                   MsgBoxStyle.Exclamation,
                                   "Database Repair")
                        End Try
                    End If

                    ' Materialize normalized ItemIDs
                    ' (Cannot be done with keep-set method)
                    If hasUntrimmedInv Then
                        Try
                            Using updInv As New System.Data.SQLite.SQLiteCommand(
                            "UPDATE Inventory " &
                            "SET ItemID = TRIM(UPPER(ItemID)) " &
                            "WHERE ItemID IS NOT NULL AND ItemID <> TRIM(UPPER(ItemID));",
                            cnSetup1, tx)
                                ' Continuing the example, surviving rowid 3 'abc ' becomes 'ABC';
                                ' rows that are already tidy are skipped by the WHERE clause.
                                updInv.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                            MsgBox("Database Repair: Failed while normalizing Inventory.ItemID." & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                                   "Please run Database Repair again.",
                                   MsgBoxStyle.Information,
                                   "Database Repair")
                        End Try
                    End If

                    ' Commit is only reached when a probe found work, because the whole
                    ' transaction sits inside that If.
                    tx.Commit()
                End Using
            End If
        End Using

        '
        ' 2) Database Repair: Markup.Class - enforce unique, trimed, uppercase Class
        '

        Module1.OpenMarkup()

        ' The Markup section mirrors the Inventory one: it probes for duplicate or untidy Class
        ' values, keeps the lowest rowid per TRIM(UPPER(Class)), and then normalizes the remaining
        ' rows.
        Using cnSetupMk As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cnSetupMk.Open()

            Using cmd0 As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnSetupMk)
                cmd0.ExecuteNonQuery()
            End Using

            Dim hasDupsMk As Boolean = ExistsRow(cnSetupMk,
            "SELECT 1 FROM Markup GROUP BY TRIM(UPPER(Class)) HAVING COUNT(*) > 1 LIMIT 1;", Nothing)

            Dim hasUntrimmedMk As Boolean = ExistsRow(cnSetupMk,
            "SELECT 1 FROM Markup WHERE Class IS NOT NULL AND Class <> TRIM(UPPER(Class)) LIMIT 1;", Nothing)

            If hasDupsMk OrElse hasUntrimmedMk Then
                Using tx As System.Data.SQLite.SQLiteTransaction = cnSetupMk.BeginTransaction()

                    ' Remove duplicate Class AFTER trim/upper normalization
                    If hasDupsMk Then
                        Try
                            Using cmd As New System.Data.SQLite.SQLiteCommand(cnSetupMk)
                                cmd.Transaction = tx

                                cmd.CommandText = "CREATE TEMP TABLE IF NOT EXISTS _KeepMarkupRows (rid INTEGER);"
                                cmd.ExecuteNonQuery()
                                cmd.CommandText = "DELETE FROM _KeepMarkupRows;"
                                cmd.ExecuteNonQuery()

                                cmd.CommandText =
                                "INSERT INTO _KeepMarkupRows (rid) " &
                                "SELECT MIN(rowid) FROM Markup GROUP BY TRIM(UPPER(Class));"
                                ' Example: Class values 'food' (rowid 2) and 'FOOD ' (rowid 5)
                                ' share the key 'FOOD', so rowid 2 is kept, rowid 5 is deleted,
                                ' and rowid 2 is later rewritten as 'FOOD'.
                                cmd.ExecuteNonQuery()

                                cmd.CommandText =
                                "DELETE FROM Markup WHERE rowid NOT IN (SELECT rid FROM _KeepMarkupRows);"
                                cmd.ExecuteNonQuery()

                                cmd.CommandText = "DROP TABLE _KeepMarkupRows;"
                                cmd.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                            MsgBox("Database Repair: Failed while removing duplicate Markup.Class rows." & vbCrLf & ex.Message,
                               MsgBoxStyle.Exclamation,
                               "Database Repair")
                        End Try
                    End If

                    ' Materialize normalized Classes
                    If hasUntrimmedMk Then
                        Try
                            Using upd As New System.Data.SQLite.SQLiteCommand(
                            "UPDATE Markup " &
                            "SET Class = TRIM(UPPER(Class)) " &
                            "WHERE Class IS NOT NULL AND Class <> TRIM(UPPER(Class));",
                            cnSetupMk, tx)
                                upd.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                            MsgBox("Database Repair: Failed while normalizing Markup.Class." & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                               "Please run Database Repair again.",
                               MsgBoxStyle.Information,
                               "Database Repair")
                        End Try
                    End If

                    ' As with Inventory, an error in either step is only shown, and the commit
                    ' still keeps the work that completed.
                    tx.Commit()
                End Using
            End If
        End Using

        Module1.OpenAccountingTemp()


        Using cnSetupAT As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cnSetupAT.Open()

            ' busy tune
            Using cmd0 As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnSetupAT)
                cmd0.ExecuteNonQuery()
            End Using

            Try
                Using cmdTest As New System.Data.SQLite.SQLiteCommand(
                "SELECT TempPrimaryKey FROM AccountingTemp LIMIT 1;",
                cnSetupAT)
                    ' The probe only needs to compile and run; ExecuteScalar's result is
                    ' discarded. Any exception, not only one caused by a missing column, routes
                    ' into ExecuteUpgradeDB2338 and the restart message.
                    cmdTest.ExecuteScalar()
                End Using
            Catch ex As Exception
                ' Missing TempPrimaryKey -> repair by running the normal 2.338 upgrade steps

                ExecuteUpgradeDB2338()

                MsgBox("Database Repair: AccountingTemp was missing TempPrimaryKey and was repaired." & vbCrLf &
               "Please restart the software for the repair to take full effect.",
               MsgBoxStyle.Information,
               "Database Repair")
            End Try
        End Using

        '
        ' 3) Database Repair: TableGrid (see `TableString`)
        '

        Module1.OpenTableGrid()

        Using cnSetupTG As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
            cnSetupTG.Open()

            ' busy tune
            Using cmd0 As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnSetupTG)
                cmd0.ExecuteNonQuery()
            End Using

            ' pre-check - blank TableName rows
            Dim hasBlankTableNames As Boolean = ExistsRow(cnSetupTG,
            "SELECT 1 FROM " & TableString & " WHERE tablename IS NULL OR tablename = '' LIMIT 1;", Nothing)

            ' pre-check - orphan items (ItemID exists in TableGrid but not in Inventory)
            Dim hasOrphans As Boolean = ExistsRow(cnSetupTG,
            "SELECT 1 " &
            "FROM " & TableString & " tg " &
            "LEFT JOIN Inventory i ON TRIM(UPPER(i.ItemID)) = TRIM(UPPER(tg.ItemID)) " &
            "WHERE tg.ItemID IS NOT NULL AND TRIM(tg.ItemID) <> '' " &
            "  AND i.ItemID IS NULL " &
            "LIMIT 1;", Nothing)

            ' Both probes gate one shared transaction. The orphan probe compares normalized keys
            ' with a LEFT JOIN, so Inventory must be reachable on this same connection. TableGrid
            ' rows with a NULL or blank ItemID are never treated as orphans.
            If hasBlankTableNames OrElse hasOrphans Then
                Using tx As System.Data.SQLite.SQLiteTransaction = cnSetupTG.BeginTransaction()

                    ' 3.3) Delete orphans first (so the later delete statement doesn’t do unneeded work)
                    If hasOrphans Then
                        Try
                            Using cmd As New System.Data.SQLite.SQLiteCommand(cnSetupTG)
                                cmd.Transaction = tx

                                ' Build a temp keep-set of normalized existing Inventory ItemIDs

                                cmd.CommandText = "CREATE TEMP TABLE IF NOT EXISTS _InvKeys (k TEXT);"
                                cmd.ExecuteNonQuery()
                                cmd.CommandText = "DELETE FROM _InvKeys;"
                                cmd.ExecuteNonQuery()

                                cmd.CommandText =
                                "INSERT INTO _InvKeys (k) " &
                                "SELECT TRIM(UPPER(ItemID)) FROM Inventory " &
                                "WHERE ItemID IS NOT NULL AND TRIM(ItemID) <> '';"
                                ' Inventory keys are stored already trimmed and upper-cased, so a
                                ' TableGrid ItemID of ' ab1' matches an Inventory ItemID of 'AB1';
                                ' blank and NULL Inventory IDs add no key.
                                cmd.ExecuteNonQuery()

                                ' Delete TableGrid rows whose normalized ItemID does not exist in Inventory
                                ' (Safety: only delete rows that have a non-blank ItemID)
                                cmd.CommandText =
                                "DELETE FROM " & TableString & " " &
                                "WHERE ItemID IS NOT NULL AND TRIM(ItemID) <> '' " &
                                "  AND TRIM(UPPER(ItemID)) NOT IN (SELECT k FROM _InvKeys);"
                                ' Example: with _InvKeys holding 'AB1' and 'CD2', a TableGrid row
                                ' with ItemID 'zz9' is deleted, a row with 'cd2 ' stays, and a row
                                ' with an empty ItemID is left untouched.
                                cmd.ExecuteNonQuery()

                                cmd.CommandText = "DROP TABLE _InvKeys;"
                                cmd.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                            MsgBox("Database Repair: Failed while removing orphan TableGrid items." & vbCrLf & ex.Message,
                                   MsgBoxStyle.Exclamation,
                                   "Database Repair")
                        End Try
                    End If

                    ' 3.1) Delete blank TableName rows (avoid unnecessary work after dropping orphans)
                    If hasBlankTableNames Then
                        Try
                            Using cmd As New System.Data.SQLite.SQLiteCommand(
                            "DELETE FROM " & TableString & " WHERE tablename IS NULL OR tablename = '';",
                            cnSetupTG, tx)
                                ' Only NULL or exactly empty tablename values match; a name made
                                ' of spaces is not treated as blank here.
                                cmd.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                            MsgBox("Database Repair: Failed while removing blank TableName rows in TableGrid." & vbCrLf & ex.Message,
                                   MsgBoxStyle.Exclamation,
                                   "Database Repair")
                        End Try
                    End If

                    ' This commit keeps whichever of the two deletes succeeded, even if the other
                    ' one reported an error.
                    tx.Commit()
                End Using
            End If
        End Using

        '
        ' 4) Database Repair: QuickButtons (see `TableString`)
        '

        Module1.OpenQuickButtons()

        Using cnSetupQB As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cnSetupQB.Open()

            ' Busy tune
            Using cmd As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnSetupQB)
                ' The same busy timeout is applied to this QuickButtons connection before any
                ' probe runs.
                cmd.ExecuteNonQuery()
            End Using

            ' 4.1) Fast "needs renumbering" check

            Dim needsRenumberQB As Boolean = False

            ' Any ButtonOrder missing or <= 0?
            If ExistsRow(cnSetupQB,
                    "SELECT 1 FROM " & TableString & " WHERE ButtonOrder IS NULL OR ButtonOrder <= 0 LIMIT 1;", Nothing) Then
                ' A NULL, zero or negative ButtonOrder always forces renumbering, and the
                ' duplicate probe is then skipped because the answer is already known.
                needsRenumberQB = True

            Else
                ' Any duplicates at all?
                If ExistsRow(cnSetupQB,
                        "SELECT 1 FROM (SELECT ButtonOrder FROM " & TableString & " GROUP BY ButtonOrder HAVING COUNT(*) > 1) LIMIT 1;", Nothing) Then
                    ' Duplicates are counted by ButtonOrder alone across the whole table; e.g.
                    ' orders 1, 2, 2 flag renumbering, while 1, 2, 3 with no values at or below
                    ' zero leave the table untouched.
                    needsRenumberQB = True
                End If
            End If

            ' 4.2) Repair if needed

            If needsRenumberQB Then
                ' RenumberButtonOrder_FallbackOnly receives this connection, TableString and a
                ' column list that starts with SubMenu; that list is the only difference from the
                ' QuickSubMenuButtons call below.
                RenumberButtonOrder_FallbackOnly(cnSetupQB, TableString, "SubMenu, ButtonOrder, IdentityColumn")
            End If
        End Using

        '
        ' 5) Database Repair: QuickSubMenuButtons (see `TableString`)
        '

        Module1.OpenQuickSubMenuButtons()

        Using cnSetupQSMB As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cnSetupQSMB.Open()

            ' busy tune
            Using cmd As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnSetupQSMB)
                cmd.ExecuteNonQuery()
            End Using

            ' Quick needs-repair checks
            Dim needsRenumberQSMB As Boolean = False

            ' Any ButtonOrder missing or <= 0?
            If ExistsRow(cnSetupQSMB,
                    "SELECT 1 FROM " & TableString & " WHERE ButtonOrder IS NULL OR ButtonOrder <= 0 LIMIT 1;", Nothing) Then
                ' The QuickSubMenuButtons probes repeat the QuickButtons logic: a missing or
                ' non-positive order triggers renumbering straight away, otherwise any repeated
                ' ButtonOrder does.
                needsRenumberQSMB = True

            Else
                ' Any duplicates at all?
                If ExistsRow(cnSetupQSMB,
                        "SELECT 1 FROM (SELECT ButtonOrder FROM " & TableString & " GROUP BY ButtonOrder HAVING COUNT(*) > 1) LIMIT 1;", Nothing) Then
                    ' Example: orders 4, 4, 7 set the flag here even though none of them is
                    ' missing or non-positive.
                    needsRenumberQSMB = True
                End If
            End If

            ' Repair only if needed
            If needsRenumberQSMB Then
                ' No SubMenu grouping for QuickSubMenuButtons
                RenumberButtonOrder_FallbackOnly(cnSetupQSMB, TableString, "ButtonOrder, IdentityColumn")
            End If
        End Using

        '
        ' 6) Database Repair: Customer (see `TableString`)
        '

        Module1.OpenCustomer()

        ' 6.1) Ensure default customer 0 exists
        Dim highestCustomerNumStr As String = ""

        ' This connection guarantees the default customer row before MAX(CustomerID) is read, so
        ' an empty customer table reports "0" rather than nothing.
        Using cnSetup1 As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cnSetup1.Open()

            ' busy tune
            Using cmdTune As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnSetup1)
                cmdTune.ExecuteNonQuery()
            End Using

            ' If not exist -> Add
            Dim hasDefaultCustomer As Boolean = False
            Try
                Using cmdDef As New System.Data.SQLite.SQLiteCommand(
                "SELECT COUNT(*) FROM " & TableString & " WHERE CustomerID='0';",
                cnSetup1)

                    ' COUNT(*) always returns one row, so the DBNull guard only matters if the
                    ' provider returns something unexpected; a probe error leaves
                    ' hasDefaultCustomer False and leads to an insert attempt.
                    Dim o0 As Object = cmdDef.ExecuteScalar()
                    If o0 IsNot Nothing AndAlso Not IsDBNull(o0) Then
                        hasDefaultCustomer = (Convert.ToInt32(o0) > 0)
                    End If
                End Using
            Catch ex As Exception
                MsgBox("Database Repair: Failed probing for default customer 0." & vbCrLf & ex.Message,
                   MsgBoxStyle.Exclamation,
                   "Database Repair")
            End Try

            If Not hasDefaultCustomer Then
                Try
                    Using cmdInsertDef As New System.Data.SQLite.SQLiteCommand(
                    "INSERT INTO " & TableString & " (CustomerID) VALUES ('0');",
                    cnSetup1)
                        ' Only CustomerID is supplied, so every other column takes its declared
                        ' default; if the table rejects that, the error is shown and the repair
                        ' continues.
                        cmdInsertDef.ExecuteNonQuery()
                    End Using
                Catch ex As Exception
                    MsgBox("Database Repair: Failed inserting default customer 0." & vbCrLf & ex.Message,
                       MsgBoxStyle.Exclamation,
                       "Database Repair")
                End Try
            End If

            ' Read MAX(CustomerID) AFTER we’ve ensured row ’0' exists
            ' (This makes it so a brand new DB will still reflect "0")

            Try
                Using cmdReadMax As New System.Data.SQLite.SQLiteCommand(
                "SELECT MAX(CustomerID) FROM " & TableString & ";",
                cnSetup1)

                    ' MAX returns NULL only for an empty table, which the insert above normally
                    ' prevents; on failure highestCustomerNumStr stays "", and section 7 is then
                    ' skipped.
                    Dim maxCustObj As Object = cmdReadMax.ExecuteScalar()
                    If Not IsDBNull(maxCustObj) AndAlso maxCustObj IsNot Nothing Then
                        highestCustomerNumStr = maxCustObj.ToString()
                    End If
                End Using
            Catch ex As Exception
                MsgBox("Database Repair: Failed reading MAX(CustomerID)." & vbCrLf & ex.Message,
                   MsgBoxStyle.Exclamation,
                   "Database Repair")
            End Try
        End Using

        '
        ' 7) Database Repair: Setup.CustNum (see `TableString`)
        '


        If Trim(highestCustomerNumStr) <> "" AndAlso Trim(highestCustomerNumStr) <> "0" Then
            ' Section 7 runs only when the maximum is neither blank nor "0", so a database holding
            ' just the default customer never touches Setup.CustNum.
            Dim highestValue As Integer = 0
            ' If the text is not an integer, highestValue stays 0 and the comparison below cannot
            ' pass against a non-negative CustNum, so nothing is written.
            Integer.TryParse(highestCustomerNumStr, highestValue) ' sanity-check is numeric

            Module1.OpenSetupNT()

            Using cnSetup1 As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
                cnSetup1.Open()

                ' busy tune
                Using cmdTune As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnSetup1)
                    cmdTune.ExecuteNonQuery()
                End Using

                ' The Setup table is treated as a single row: it is read with LIMIT 1 here and
                ' updated with no WHERE clause below. A NULL or unreadable CustNum counts as 0.
                Dim setupCustNum As Integer = 0
                Try
                    Using cmdSetup As New System.Data.SQLite.SQLiteCommand(
                "SELECT CustNum FROM " & TableString & " LIMIT 1;",
                cnSetup1)

                        Dim setupObj As Object = cmdSetup.ExecuteScalar()
                        If Not IsDBNull(setupObj) AndAlso setupObj IsNot Nothing Then
                            Integer.TryParse(setupObj.ToString(), setupCustNum)
                        End If
                    End Using
                Catch ex As Exception
                    MsgBox("Database Repair: Failed reading Setup.CustNum." & vbCrLf & ex.Message,
                       MsgBoxStyle.Exclamation,
                       "Database Repair")
                End Try

                ' The counter is only ever raised: with customers up to 12 and Setup.CustNum 7 it
                ' becomes 12, while a CustNum of 20 is left as it is.
                If highestValue > setupCustNum Then
                    Try
                        Using cmdUpdSetup As New System.Data.SQLite.SQLiteCommand(
                    "UPDATE " & TableString & " SET CustNum = @CustNum;",
                    cnSetup1)
                            ' The original text of the maximum is written rather than
                            ' highestValue, so the stored value matches the customer table
                            ' exactly.
                            cmdUpdSetup.Parameters.AddWithValue("@CustNum", highestCustomerNumStr)
                            cmdUpdSetup.ExecuteNonQuery()
                        End Using
                    Catch ex As Exception
                        MsgBox("Database Repair: Failed updating Setup.CustNum." & vbCrLf & ex.Message,
                           MsgBoxStyle.Exclamation,
                           "Database Repair")
                    End Try
                End If
            End Using
        End If

        '
        ' 8) Database Repair: Setup.InvNum (see `TableString`)
        '

        Dim highestInvoiceNum As Integer = 0
        ' Both maxima default to 0, so a missing or unreadable table simply contributes nothing to
        ' the Math.Max that follows.
        Dim highestCrossInvoiceNum As Integer = 0

        ' 8.1) Read highest InvoiceID in Invoice

        Module1.OpenInvoice()
        Using cnInv As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cnInv.Open()

            ' Busy tune
            Using cmdTune As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnInv)
                cmdTune.ExecuteNonQuery()
            End Using

            Try
                Using cmd As New System.Data.SQLite.SQLiteCommand(
                "SELECT MAX(InvoiceID) FROM " & TableString & ";",
                cnInv)

                    Dim obj As Object = cmd.ExecuteScalar()
                    If Not IsDBNull(obj) AndAlso obj IsNot Nothing AndAlso Trim(obj.ToString()) <> "" Then
                        ' TryParse leaves highestInvoiceNum at 0 for non-integer text, which keeps
                        ' the later comparison from raising InvNum.
                        Integer.TryParse(obj.ToString(), highestInvoiceNum)
                    End If
                End Using
            Catch ex As Exception
                MsgBox("Database Repair: Failed reading MAX(InvoiceID) from Invoice." & vbCrLf & ex.Message,
                   MsgBoxStyle.Exclamation,
                   "Database Repair")
            End Try
        End Using

        ' 8.2) Read highest InvoiceID in Cross

        Module1.OpenCross()
        Using cnCross As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cnCross.Open()

            ' Busy tune
            Using cmdTune As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnCross)
                cmdTune.ExecuteNonQuery()
            End Using

            Try
                Using cmd As New System.Data.SQLite.SQLiteCommand(
                "SELECT MAX(InvoiceID) FROM " & TableString & ";",
                cnCross)

                    Dim obj As Object = cmd.ExecuteScalar()
                    If Not IsDBNull(obj) AndAlso obj IsNot Nothing AndAlso Trim(obj.ToString()) <> "" Then
                        ' Cross is read on its own connection after OpenCross, and a failure here
                        ' leaves the Cross maximum at 0 while the Invoice maximum still counts.
                        Integer.TryParse(obj.ToString(), highestCrossInvoiceNum)
                    End If
                End Using
            Catch ex As Exception
                MsgBox("Database Repair: Failed reading MAX(InvoiceID) from Cross." & vbCrLf & ex.Message,
                   MsgBoxStyle.Exclamation,
                   "Database Repair")
            End Try

            ' Fill Cross Supply from Inventory SupplyPrice where Supply is 0

            Dim hasBlankSupply As Boolean = ExistsRow(cnCross,
            "SELECT 1 FROM [cross] c " &
            "INNER JOIN Inventory i ON i.ItemID = c.ItemID " &
            "WHERE c.Supply = 0 LIMIT 1;", Nothing)

            ' The table name is bracketed because CROSS is an SQL keyword. The join compares
            ' ItemIDs exactly, without TRIM or UPPER, so only exact matches get a supply price.
            If hasBlankSupply Then
                ' Pairs are gathered first and written later, so the reader is closed before the
                ' update transaction starts on the same connection.
                Dim supplyFixList As New List(Of KeyValuePair(Of String, String))()

                Try
                    Using cmdPrep As New System.Data.SQLite.SQLiteCommand(
                    "SELECT DISTINCT c.ItemID, i.SupplyPrice " &
                    "FROM [cross] c " &
                    "INNER JOIN Inventory i ON i.ItemID = c.ItemID " &
                    "WHERE c.Supply = 0;",
                    cnCross)
                        Using rdr = cmdPrep.ExecuteReader()
                            While rdr.Read()

                                Dim itemIDStr As String = ""
                                Dim supplyPriceStr As String = ""

                                If rdr("ItemID") IsNot DBNull.Value Then itemIDStr = rdr("ItemID").ToString()
                                If rdr("SupplyPrice") IsNot DBNull.Value Then supplyPriceStr = rdr("SupplyPrice").ToString()

                                ' Rows with a NULL or blank SupplyPrice are skipped, so those
                                ' Cross rows keep Supply = 0.
                                If Trim(itemIDStr) <> "" AndAlso Trim(supplyPriceStr) <> "" Then
                                    supplyFixList.Add(New KeyValuePair(Of String, String)(itemIDStr, supplyPriceStr))
                                End If
                            End While
                        End Using
                    End Using
                Catch ex As Exception
                    MsgBox("Database Repair: Failed preparing Supply fix list for Cross." & vbCrLf & ex.Message,
                       MsgBoxStyle.Exclamation,
                       "Database Repair")
                    ' Clearing the list after an error means no update is attempted from a partly
                    ' read result.
                    supplyFixList.Clear()
                End Try

                If supplyFixList.Count > 0 Then
                    Try
                        ' All updates run in one transaction, so an exception in any row rolls
                        ' back the whole batch when the Using block disposes the uncommitted
                        ' transaction.
                        Using tx As System.Data.SQLite.SQLiteTransaction = cnCross.BeginTransaction()

                            Using cmdFix As New System.Data.SQLite.SQLiteCommand(
                            "UPDATE [cross] SET Supply = @Supply WHERE Supply = 0 AND ItemID = @ItemID;",
                            cnCross, tx)

                                ' Both parameters are created once and only their values change
                                ' per row; they are sent as strings, matching the text read from
                                ' the reader.
                                Dim pSupply = cmdFix.Parameters.Add("@Supply", DbType.String)
                                Dim pItemID = cmdFix.Parameters.Add("@ItemID", DbType.String)

                                For i As Integer = 0 To supplyFixList.Count - 1
                                    pItemID.Value = supplyFixList(i).Key
                                    pSupply.Value = supplyFixList(i).Value
                                    ' Example: pair ('A12', '3.5') sets Supply to 3.5 on every A12
                                    ' row whose Supply is 0; rows already holding a supply price
                                    ' are left alone by the WHERE clause.
                                    cmdFix.ExecuteNonQuery()
                                Next
                            End Using

                            tx.Commit()
                        End Using
                    Catch ex As Exception
                        MsgBox("Database Repair: Failed updating Supply in Cross." & vbCrLf & ex.Message,
                           MsgBoxStyle.Exclamation,
                           "Database Repair")
                    End Try
                End If
            End If

        End Using

        ' 8.3) Update Setup.InvNum if needed

        Dim highestOverall As Integer = Math.Max(highestInvoiceNum, highestCrossInvoiceNum)

        Module1.OpenSetupNT()

        Using cnSetup2 As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cnSetup2.Open()

            ' busy tune
            Using cmdTune As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnSetup2)
                cmdTune.ExecuteNonQuery()
            End Using

            ' dbver and InvNum are read together from the first Setup row; dbver goes into
            ' myInvNum and gates section 9, and a NULL or unreadable InvNum counts as 0.
            Dim setupInvNum As Integer = 0

            Try
                Using cmdSetup As New System.Data.SQLite.SQLiteCommand(
                "SELECT dbver, InvNum FROM " & TableString & " LIMIT 1;",
                cnSetup2)

                    Using rdr = cmdSetup.ExecuteReader()
                        If rdr.Read() Then
                            myInvNum = rdr("dbver").ToString()
                            Integer.TryParse(rdr("InvNum").ToString(), setupInvNum)
                        End If
                    End Using
                End Using
            Catch ex As Exception
                MsgBox("Database Repair: Failed reading Setup.dbver/InvNum." & vbCrLf & ex.Message,
                   MsgBoxStyle.Exclamation,
                   "Database Repair")
            End Try

            ' Example: Invoice max 1040, Cross max 1052 and Setup.InvNum 1045 give a
            ' highestOverall of 1052, which is written; InvNum is never lowered.
            If highestOverall > setupInvNum Then
                Try
                    Using cmdUpd As New System.Data.SQLite.SQLiteCommand(
                    "UPDATE " & TableString & " SET InvNum = @InvNum;",
                    cnSetup2)
                        cmdUpd.Parameters.AddWithValue("@InvNum", highestOverall.ToString())
                        cmdUpd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception
                    MsgBox("Database Repair: Failed updating Setup.InvNum." & vbCrLf & ex.Message,
                       MsgBoxStyle.Exclamation,
                       "Database Repair")
                End Try
            End If
        End Using


        ' 9) Database Repair: DeletedOrders (see `TableString`)
        '

        ' 9.1) REPAIR: Empty Reason to "TYPE REASON FOR CANCELLATION HERE..." (DB upgrade fix)

        ' Repair DeletedOrders schema (non-destructive rebuild + data migration).
        ' Gated to legacy DBVer (< 2.358) to avoid unnecessary destructive work during normal runtime.
        If Val(myInvNum) < 2.358 Then

            ' Val reads the leading number with a period as the decimal point, so a dbver of "2.3"
            ' (2.3) or "0" runs this rebuild, while "2.358" or "2.4" skips it.
            Module1.OpenDeletedOrders()

            Using cnDelOrd As New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
                cnDelOrd.Open()

                ' busy tune
                Using cmdTune As New System.Data.SQLite.SQLiteCommand("PRAGMA busy_timeout=15000;", cnDelOrd)
                    cmdTune.ExecuteNonQuery()
                End Using

                ' The blank-Reason fill, rename, create, copy, drop and dbver update all share one
                ' transaction and become permanent together at the final commit.
                Using tx As System.Data.SQLite.SQLiteTransaction = cnDelOrd.BeginTransaction()

            ' Preserve any blank Reason values inside the transaction (no persistence until commit)
                    If ExistsRow(cnDelOrd,
                    "SELECT 1 FROM " & TableString & " WHERE TRIM(Reason) = '' LIMIT 1;",
                    tx) Then
                        Try
                            Using cmdBlankToFix As New System.Data.SQLite.SQLiteCommand(
                        "UPDATE " & TableString & " SET Reason = @Reason WHERE TRIM(Reason) = '';",
                        cnDelOrd, tx)
                                ' The fill runs before the copy, so the copied rows carry this
                                ' text. TRIM(Reason) = '' does not match NULL, so NULL reasons are
                                ' not changed.
                                cmdBlankToFix.Parameters.AddWithValue("@Reason", "TYPE REASON FOR CANCELLATION HERE...")
                                cmdBlankToFix.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                            MsgBox("Database Repair: Failed filling empty Reason in DeletedOrders." & vbCrLf & ex.Message,
                               MsgBoxStyle.Exclamation,
                               "Database Repair")
                        End Try
                    End If

                    ' Rename existing table to a temp legacy name
                    Dim renamedOld As Boolean = False
                    Try
                        Using cmdRename As New System.Data.SQLite.SQLiteCommand(
                    "ALTER TABLE DeletedOrders RENAME TO DeletedOrdersOld;",
                    cnDelOrd, tx)
                            ' Renaming keeps the old rows under DeletedOrdersOld so the new table
                            ' can take the original name while the data is copied across.
                            cmdRename.ExecuteNonQuery()
                            renamedOld = True
                        End Using
                    Catch ex As Exception
                        MsgBox("Database Repair: Failed renaming DeletedOrders (schema repair)." & vbCrLf & ex.Message,
                           MsgBoxStyle.Exclamation,
                           "Database Repair")
                    End Try

                    ' Create default-safe table (NOT NULL DEFAULTs)
                    Try
                        ' Each column is NOT NULL with a default, so later inserts that omit a
                        ' column get current_timestamp or 'none' instead of NULL.
                        Using cmdCreate As New System.Data.SQLite.SQLiteCommand(
                    "CREATE TABLE DeletedOrders (" &
                    "DT datetime NOT NULL DEFAULT current_timestamp, " &
                    "Employee text NOT NULL DEFAULT 'none', " &
                    "Table1 text NOT NULL DEFAULT 'none', " &
                    "Item text NOT NULL DEFAULT 'none', " &
                    "Reason text NOT NULL DEFAULT 'none'" &
                    ");",
                    cnDelOrd, tx)
                            cmdCreate.ExecuteNonQuery()
                        End Using
                    Catch ex As Exception
                        MsgBox("Database Repair: Failed creating new DeletedOrders table." & vbCrLf & ex.Message,
                           MsgBoxStyle.Exclamation,
                           "Database Repair")
                    End Try


                    ' Copy data from old into new
                    Try
                        Using cmdCopy As New System.Data.SQLite.SQLiteCommand(
                    "INSERT INTO DeletedOrders (DT, Employee, Table1, Item, Reason) " &
                    "SELECT DT, Employee, Table1, Item, Reason FROM DeletedOrdersOld;",
                    cnDelOrd, tx)
                            ' Columns are named in matching order on both sides, so the copy keeps
                            ' every old row with its DT, Employee, Table1, Item and Reason values.
                            cmdCopy.ExecuteNonQuery()
                        End Using
                    Catch ex As Exception
                        MsgBox("Database Repair: Failed copying DeletedOrders data into new schema." & vbCrLf & ex.Message,
                           MsgBoxStyle.Exclamation,
                           "Database Repair")
                        If renamedOld Then
                            tx.Rollback()
                            Return
                        End If
                    End Try

                    ' Drop old table
                    Try
                        Using cmdDrop As New System.Data.SQLite.SQLiteCommand("DROP TABLE DeletedOrdersOld;",
                                                                      cnDelOrd, tx)
                            ' Dropping the old table after the copy leaves only the rebuilt
                            ' DeletedOrders.
                            cmdDrop.ExecuteNonQuery()
                        End Using
                    Catch ex As Exception
                        MsgBox("Database Repair: Failed dropping DeletedOrdersOld." & vbCrLf & ex.Message,
                           MsgBoxStyle.Exclamation,
                           "Database Repair")
                    End Try

                    Try
                        ' Update SetupNT
                        Using cmdUpdateSetup As New System.Data.SQLite.SQLiteCommand(
                    "UPDATE Setup SET dbver = @dbver;",
                    cnDelOrd, tx)
                            ' The Setup table is updated on this DeletedOrders connection, so it
                            ' must be reachable here. Once 2.358 is committed, Val(dbver) is no
                            ' longer below 2.358 and later runs skip this section.
                            cmdUpdateSetup.Parameters.AddWithValue("@dbver", "2.358")
                            cmdUpdateSetup.ExecuteNonQuery()
                        End Using
                    Catch ex As Exception
                        MsgBox("Database Repair: Failed updating Setup.dbver to 2.358." & vbCrLf & ex.Message,
                           MsgBoxStyle.Exclamation,
                           "Database Repair")
                    End Try


                    ' This single commit makes all the steps above permanent; a failed copy of the
                    ' renamed rows rolls everything back, while any other step that reported an
                    ' error does not stop the commit of the steps that succeeded.
                    tx.Commit()
                End Using
            End Using

        End If
    End Sub

End Class
