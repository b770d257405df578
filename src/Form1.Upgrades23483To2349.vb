Imports Newtonsoft
Imports System.Data.SQLite

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the store-settings table and the card-processor table in RM.db3 beside the
    ''' executable, then stamps the version string 2.3483. Every statement runs in its own Try, so a
    ''' failing step does not reach the caller. A failed copy puts the old table back instead of
    ''' dropping it, and any failed step leaves the version unstamped. Only the Open call can
    ''' throw out of this method.
    ''' </summary>
    Private Sub ExecuteUpgradeDB23483Local()
        Dim SQLconnection As New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3" & ";Password=rm321")
        ' The old table has to move aside first because the new one takes the same name, so the
        ' four Setup commands only make sense in this order: rename, create, copy, drop.
        Dim SQLcommand As SQLiteCommand = New SQLiteCommand("ALTER TABLE Setup RENAME TO SetupOld", SQLconnection) 'Rename Table
        ' The new Setup adds NetworkingMode, DBHost, DBName, DBPort, DBUser and DBPassword. SQLite
        ' reads unquoted defaults such as NY or none as text.
        Dim SQLcommand2 As SQLiteCommand = New SQLiteCommand("CREATE TABLE Setup (Pass text NOT NULL DEFAULT 0, CompanyName text NOT NULL DEFAULT 'Your Company Name Goes Here', CompanyPhone text NOT NULL DEFAULT '(000) 000-0000', CompanyAddress text NOT NULL DEFAULT 'Your Companys Address Goes Here', DatabasePath text NOT NULL DEFAULT 'none', ManagerPass text NOT NULL DEFAULT '123', register text NULL DEFAULT 1, location text NULL DEFAULT NY, Printer logical NOT NULL DEFAULT 1, CustInfo logical NOT NULL DEFAULT 1, Barcode integer NULL DEFAULT 13, endmsg text NOT NULL DEFAULT 'Thank you!', endmsg2 text NOT NULL DEFAULT 'Come Again!', endmsg3 text NOT NULL DEFAULT 'We appreciate your business!', curency text NOT NULL DEFAULT 'United States of America - Dollars - $', printeroff logical NOT NULL DEFAULT '0', logo text NOT NULL DEFAULT none, Drawer text NOT NULL DEFAULT none, CashDrawerString text NOT NULL DEFAULT none, BarcodeFont text NOT NULL DEFAULT '10/10/11/1/1/5160', tax1 text NOT NULL DEFAULT 'Tax', tax2 text NOT NULL DEFAULT none, InvNum integer NOT NULL DEFAULT 0, Language text NOT NULL DEFAULT English, CustNum integer NOT NULL DEFAULT 0, ReceiptPrinter text NULL DEFAULT none, ReportsPrinter text NULL DEFAULT none, BarcodePrinter text NULL DEFAULT none, KitchenPrinter text NOT NULL DEFAULT none, BarPrinter text NOT NULL DEFAULT none, bDayNote logical NOT NULL DEFAULT 0, bDayNoteDays integer NOT NULL DEFAULT 14, Ver text NOT NULL DEFAULT 2, HorizontalReceiptMargin integer NOT NULL DEFAULT 0, Decimals integer NOT NULL DEFAULT 2, PolePORT text NOT NULL DEFAULT none, PoleChars integer NOT NULL DEFAULT 20, CCProcessing text NOT NULL DEFAULT 'none', ScalePORT text NOT NULL DEFAULT 'none', AutoComplete logical NOT NULL DEFAULT 1, TaxCodependent logical NOT NULL DEFAULT 0, backup1 text NOT NULL DEFAULT 'C:\', ModemPort text NOT NULL DEFAULT 'none', ModemATCommand1 text NOT NULL DEFAULT 'none', ModemAtCommand2 text NOT NULL DEFAULT 'none', BlackListChecked text NOT NULL DEFAULT '1/1/11', NetworkingMode text NOT NULL DEFAULT 'Sqlite', DBHost text NOT NULL DEFAULT 'none', DBName text NOT NULL DEFAULT 'none', DBPort text NOT NULL DEFAULT 'none', DBUser text NOT NULL DEFAULT 'none', DBPassword text NOT NULL DEFAULT 'none', DBver text NOT NULL DEFAULT '2.341')", SQLconnection) 'Create Table
        ' The copy names every old column except the six new connection fields, so those rows take
        ' their defaults; for example, NetworkingMode becomes 'Sqlite' and DBHost becomes 'none'.
        ' The copied DBver is overwritten later by SQLcommand9.
        Dim SQLcommand3 As SQLiteCommand = New SQLiteCommand("INSERT INTO Setup (Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2,BlackListChecked, DBver) SELECT Pass, CompanyName, CompanyPhone, CompanyAddress, DatabasePath, ManagerPass, register, location, Printer, CustInfo, Barcode, endmsg, endmsg2, endmsg3, curency, printeroff, logo, Drawer, CashDrawerString, BarcodeFont, tax1, tax2, InvNum, Language, CustNum, ReceiptPrinter, ReportsPrinter, BarcodePrinter, KitchenPrinter, BarPrinter, bDayNote, bDayNoteDays, Ver, HorizontalReceiptMargin, Decimals, PolePORT, PoleChars, CCProcessing, ScalePORT, AutoComplete, TaxCodependent, backup1, ModemPort, ModemATCommand1, ModemAtCommand2,BlackListChecked, DBver FROM SetupOld", SQLconnection) 'Insert Values to New Table
        ' Dropped only after the copy, so the settings rows live in SetupOld until then.
        Dim SQLcommand4 As SQLiteCommand = New SQLiteCommand("DROP TABLE SetupOld", SQLconnection) 'Drop Table

        ' The same rename, create, copy, drop sequence is repeated for the card-processor table.
        Dim SQLcommand5 As SQLiteCommand = New SQLiteCommand("ALTER TABLE MerchantWARE RENAME TO MerchantWAREOld", SQLconnection) 'Rename Table
        ' The rebuilt table adds TerminalID and makes SiteID the primary key, so each SiteID can
        ' appear only once.
        Dim SQLcommand6 As SQLiteCommand = New SQLiteCommand("CREATE TABLE MerchantWARE (SiteID text NOT NULL DEFAULT 'none', AccountName text NOT NULL DEFAULT 'none', ForcedDuplicates logical NOT NULL DEFAULT '0', Key1 text NOT NULL DEFAULT 'none', Genius logical NOT NULL DEFAULT '0', IPAddress text NOT NULL DEFAULT 'none', TerminalID text NOT NULL DEFAULT 'none', PRIMARY KEY('SiteID'))", SQLconnection) 'Create Table
        ' TerminalID is not in the copied column list, so every migrated row gets 'none' there.
        Dim SQLcommand7 As SQLiteCommand = New SQLiteCommand("INSERT INTO MerchantWARE (SiteID, AccountName, ForcedDuplicates, Key1, Genius, IPAddress) SELECT SiteID, AccountName, ForcedDuplicates, Key1, Genius, IPAddress FROM MerchantWAREOld", SQLconnection) 'Insert Values to New Table
        Dim SQLcommand8 As SQLiteCommand = New SQLiteCommand("DROP TABLE MerchantWAREOld", SQLconnection) 'Drop Table

        ' Sets the version on every Setup row, since there is no WHERE clause; it is built here
        ' but run last, after both rebuilds.
        Dim SQLcommand9 As SQLiteCommand = New SQLiteCommand("UPDATE Setup SET dbver = @dbver", SQLconnection)
        SQLcommand9.Parameters.AddWithValue("@dbver", "2.3483")

        ' Open sits outside any Try, so a missing or unopenable file throws to the caller before
        ' any statement runs.
        Dim setupFailed As Boolean = False
        Dim merchantFailed As Boolean = False
        SQLconnection.Open()
        ' A failing step, such as a rename when the table is absent, is recorded and otherwise
        ' skipped silently, and the next step still runs.
        Try
            SQLcommand.ExecuteNonQuery()
        Catch ex As Exception
            setupFailed = True
        End Try
        Try
            SQLcommand2.ExecuteNonQuery()
        Catch ex As Exception
            setupFailed = True
        End Try
        Try
            SQLcommand3.ExecuteNonQuery()
        Catch ex As Exception
            If Not setupFailed Then RestoreOldTable(SQLconnection, "Setup")
            setupFailed = True
        End Try
        If Not setupFailed Then
            Try
                SQLcommand4.ExecuteNonQuery()
            Catch ex As Exception
                setupFailed = True
            End Try
        End If
        Try
            SQLcommand5.ExecuteNonQuery()
        Catch ex As Exception
            merchantFailed = True
        End Try
        Try
            SQLcommand6.ExecuteNonQuery()
        Catch ex As Exception
            merchantFailed = True
        End Try
        Try
            SQLcommand7.ExecuteNonQuery()
        Catch ex As Exception
            If Not merchantFailed Then RestoreOldTable(SQLconnection, "MerchantWARE")
            merchantFailed = True
        End Try
        If Not merchantFailed Then
            Try
                SQLcommand8.ExecuteNonQuery()
            Catch ex As Exception
                merchantFailed = True
            End Try
        End If

        ' Runs after the eight rebuild steps, and only when none of them failed.
        If Not setupFailed AndAlso Not merchantFailed Then
            Try
                SQLcommand9.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If
        ' Reached whenever Open succeeded, because every call after it is wrapped.
        SQLconnection.Close()
    End Sub

    Private Sub RestoreOldTable(ByVal conn As SQLiteConnection, ByVal tableName As String)
        Try
            Using dropNew As New SQLiteCommand("DROP TABLE " & tableName, conn)
                dropNew.ExecuteNonQuery()
            End Using
            Using renameBack As New SQLiteCommand("ALTER TABLE " & tableName & "Old RENAME TO " & tableName, conn)
                renameBack.ExecuteNonQuery()
            End Using
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Adds the terminal table, keyed on the pair TerminalID and TerminalSerial, to the database at
    ''' Module1.dbpath and sets its version string to 2.349. Both statements swallow their errors,
    ''' so if the table already exists the version update still runs; any other creation error
    ''' skips the version update.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2349()
        Dim SQLconnection As New SQLiteConnection("Data Source=" & Module1.dbpath & ";Password=rm321")
        Dim SQLcommand As SQLiteCommand = New SQLiteCommand("CREATE TABLE MercuryPay2 (TerminalID text NOT NULL DEFAULT 'none', TerminalSerial text NOT NULL DEFAULT 'none', ApiKey text NOT NULL DEFAULT 'none', ApiPassword text NOT NULL DEFAULT 'none', PRIMARY KEY('TerminalID','TerminalSerial'))", SQLconnection) 'Create Table

        Dim SQLcommand2 As SQLiteCommand = New SQLiteCommand("UPDATE Setup SET dbver = @dbver", SQLconnection)
        SQLcommand2.Parameters.AddWithValue("@dbver", "2.349")

        ' Open is unguarded and is the only call here that can throw to the caller.
        SQLconnection.Open()
        Try
            SQLcommand.ExecuteNonQuery()
        Catch ex As Exception
            If Not If(ex.Message, "").ToLower().Contains("already exists") Then
                SQLconnection.Close()
                Exit Sub
            End If
        End Try
        Try
            SQLcommand2.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        SQLconnection.Close()
    End Sub
    ''' <summary>
    ''' Moves processor settings from the database at Module1.dbpath into the local rm.db3. All rows
    ''' of both processor tables are read into memory first. They are then appended to the local
    ''' tables in one transaction per table, and finally the terminal table and version string are
    ''' written in a third transaction. Any failure shows a message and leaves the method, skipping
    ''' later steps while earlier commits stay.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2349Local()
        ' Empties the System.Data.SQLite connection pools so no pooled connection from earlier
        ' work is reused; a failure here is ignored.
        Try
            SQLiteConnection.ClearAllPools()
        Catch
        End Try

        ' Each row becomes a dictionary from column name to value, so the copy does not depend on
        ' column order in the source table.
        Dim mercData As New List(Of Dictionary(Of String, Object))()
        Dim chargeData As New List(Of Dictionary(Of String, Object))()

        ' This connection is disposed at the end of its Using, before the local file is opened, so
        ' the two connections are never open together.
        Using sqlconnection3 As New SQLiteConnection("Data Source=" & Module1.dbpath & ";Password=rm321")

            sqlconnection3.Open()
            ' Makes SQLite wait up to 15000 ms, that is 15 seconds, on a locked file instead of
            ' failing at once.
            Using pragma As New SQLiteCommand("PRAGMA busy_timeout=15000;", sqlconnection3)
                pragma.ExecuteNonQuery()
            End Using

            Try
                Using cmd As New SQLiteCommand("SELECT * FROM MercuryPay;", sqlconnection3)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            ' Case-insensitive keys let the later lookups find a column whatever
                            ' its case; for example, r2("UserID") matches a source column named
                            ' userID.
                            Dim row As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                            For i As Integer = 0 To reader.FieldCount - 1
                                row(reader.GetName(i)) = reader.GetValue(i)
                            Next
                            mercData.Add(row)
                        End While
                    End Using
                End Using
            Catch ex As Exception
                ' Nothing has been written yet, so leaving here keeps the local file unchanged.
                MsgBox("Read MercuryPay Failed: " & ex.Message, MsgBoxStyle.Exclamation, "Upgrade")

                Exit Sub
            End Try
            Try
                ' Read only after the first table succeeded; a failure here also leaves before any
                ' write.
                Using cmd2 As New SQLiteCommand("SELECT * FROM chargeitpro;", sqlconnection3)
                    Using reader2 As SQLiteDataReader = cmd2.ExecuteReader()
                        While reader2.Read()
                            Dim row As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                            For i2 As Integer = 0 To reader2.FieldCount - 1
                                row(reader2.GetName(i2)) = reader2.GetValue(i2)
                            Next
                            chargeData.Add(row)
                        End While
                    End Using
                End Using
            Catch ex As Exception
                MsgBox("Read chargeitpro Failed: " & ex.Message, MsgBoxStyle.Exclamation, "Upgrade")

                Exit Sub
            End Try

        End Using


        ' Windows file names ignore case, so this opens the same RM.db3 that
        ' ExecuteUpgradeDB23483Local rebuilds.
        Using sqlConnection2 As New SQLiteConnection("Data Source=" & Application.StartupPath & "\rm.db3" & ";Password=rm321")


            sqlConnection2.Open()

            Using pragma2 As New SQLiteCommand("PRAGMA busy_timeout=15000;", sqlConnection2)
                pragma2.ExecuteNonQuery()
            End Using


            ' With no source rows, this table's transaction is skipped entirely.
            If mercData.Count > 0 Then

                ' One transaction per table makes each copy all or nothing: if any row fails, none
                ' of that table's new rows stay.
                Using tx As SQLiteTransaction = sqlConnection2.BeginTransaction()
                    Try

                        ' Rows are appended to whatever the local table already holds; no existing
                        ' row is deleted or replaced. Column spellings, including RepsonseTimeout,
                        ' must match the local table.
                        Using ins As New SQLiteCommand("INSERT INTO MercuryPay (userID,[password],MerchantID,SecureDevice,PADType,COMPort,NETePayHost,GIFTePayHost,ConnectTimeout,RepsonseTimeout,ShowDialogs,KeyedTransaction) VALUES (@UserID,@password,@MerchantID,@SecureDevice,@PADType,@COMPort,@NETePayHost,@GIFTePayHost,@ConnectTimeout,@RepsonseTimeout,@ShowDialogs,@KeyedTransaction);", sqlConnection2)
                            ins.Transaction = tx
                            ' Parameters are declared once and only their values change per row,
                            ' so a single command serves every row.
                            ins.Parameters.Add("@UserID", DbType.String)
                            ins.Parameters.Add("@password", DbType.String)
                            ins.Parameters.Add("@MerchantID", DbType.String)
                            ins.Parameters.Add("@SecureDevice", DbType.String)
                            ins.Parameters.Add("@PADType", DbType.String)
                            ins.Parameters.Add("@COMPort", DbType.String)
                            ins.Parameters.Add("@NETePayHost", DbType.String)
                            ins.Parameters.Add("@GIFTePayHost", DbType.String)
                            ins.Parameters.Add("@ConnectTimeout", DbType.String)
                            ins.Parameters.Add("@RepsonseTimeout", DbType.String)
                            ' DbType.Object passes the two flag values through in their stored
                            ' type instead of converting them to text.
                            ins.Parameters.Add("@ShowDialogs", DbType.Object)
                            ins.Parameters.Add("@KeyedTransaction", DbType.Object)


                            For Each r In mercData
                                ' A NULL becomes an empty string, and anything else becomes its
                                ' ToString text. A column missing from the source row raises
                                ' KeyNotFoundException, which rolls back this table's rows.
                                ins.Parameters("@UserID").Value = If(IsDBNull(r("userID")), "", r("userID").ToString())
                                ins.Parameters("@password").Value = If(IsDBNull(r("password")), "", r("password").ToString())
                                ins.Parameters("@MerchantID").Value = If(IsDBNull(r("MerchantID")), "", r("MerchantID").ToString())
                                ins.Parameters("@SecureDevice").Value = If(IsDBNull(r("SecureDevice")), "", r("SecureDevice").ToString())
                                ins.Parameters("@PADType").Value = If(IsDBNull(r("PADType")), "", r("PADType").ToString())
                                ins.Parameters("@COMPort").Value = If(IsDBNull(r("COMPort")), "", r("COMPort").ToString())
                                ins.Parameters("@NETePayHost").Value = If(IsDBNull(r("NETePayHost")), "", r("NETePayHost").ToString())
                                ins.Parameters("@GIFTePayHost").Value = If(IsDBNull(r("GIFTePayHost")), "", r("GIFTePayHost").ToString())
                                ins.Parameters("@ConnectTimeout").Value = If(IsDBNull(r("ConnectTimeout")), "", r("ConnectTimeout").ToString())
                                ins.Parameters("@RepsonseTimeout").Value = If(IsDBNull(r("RepsonseTimeout")), "", r("RepsonseTimeout").ToString())
                                ' A NULL flag is written as 0; for example, a source row with
                                ' ShowDialogs NULL and KeyedTransaction 1 is inserted as 0 and 1.
                                ins.Parameters("@ShowDialogs").Value = If(IsDBNull(r("ShowDialogs")), 0, r("ShowDialogs"))
                                ins.Parameters("@KeyedTransaction").Value = If(IsDBNull(r("KeyedTransaction")), 0, r("KeyedTransaction"))

                                ' Runs inside tx, so each row becomes permanent only at the Commit
                                ' below.
                                ins.ExecuteNonQuery()
                            Next
                        End Using
                        ' Commits only after every row is inserted; from here these rows stay even
                        ' if a later step fails.
                        tx.Commit()
                    Catch ex As Exception
                        ' Rollback errors are ignored so the message below is still shown.
                        Try : tx.Rollback() : Catch : End Try
                        MsgBox("Insert MercuryPay Failed: " & ex.Message, MsgBoxStyle.Exclamation, "Upgrade")

                        ' Leaving here skips the second table, the terminal table and the version
                        ' update; the Using blocks still dispose the transaction and the
                        ' connection.
                        Exit Sub
                    End Try
                End Using
            End If
            If chargeData.Count > 0 Then

                Using tx2 As SQLiteTransaction = sqlConnection2.BeginTransaction()
                    Try

                        ' Follows the same per-row pattern with three text columns; a NULL Setup
                        ' value becomes an empty string.
                        Using ins2 As New SQLiteCommand("INSERT INTO chargeitpro (UserID,[password],Setup) VALUES (@UserID,@password,@Setup);", sqlConnection2)
                            ins2.Transaction = tx2
                            ins2.Parameters.Add("@UserID", DbType.String)
                            ins2.Parameters.Add("@password", DbType.String)
                            ins2.Parameters.Add("@Setup", DbType.String)


                            For Each r2 In chargeData
                                ins2.Parameters("@UserID").Value = If(IsDBNull(r2("UserID")), "", r2("UserID").ToString())
                                ins2.Parameters("@password").Value = If(IsDBNull(r2("password")), "", r2("password").ToString())
                                ins2.Parameters("@Setup").Value = If(IsDBNull(r2("Setup")), "", r2("Setup").ToString())


                                ins2.ExecuteNonQuery()
                            Next
                        End Using
                        ' If this copy fails, the local file keeps the first table's committed
                        ' rows but none of these.
                        tx2.Commit()
                    Catch ex2 As Exception
                        Try : tx2.Rollback() : Catch : End Try
                        MsgBox("Insert chargeitpro Failed: " & ex2.Message, MsgBoxStyle.Exclamation, "Upgrade")

                        Exit Sub
                    End Try
                End Using
            End If
            ' Table creation and the version update share one transaction, so the version is
            ' recorded only when the table is present.
            Using tx3 As SQLiteTransaction = sqlConnection2.BeginTransaction()
                Try

                    ' Same definition as in ExecuteUpgradeDB2349, here created in the local file.
                    Using cmd3 As New SQLiteCommand("CREATE TABLE MercuryPay2 (TerminalID text NOT NULL DEFAULT 'none', TerminalSerial text NOT NULL DEFAULT 'none', ApiKey text NOT NULL DEFAULT 'none', ApiPassword text NOT NULL DEFAULT 'none', PRIMARY KEY('TerminalID','TerminalSerial'))", sqlConnection2, tx3)
                        Try
                            cmd3.ExecuteNonQuery()
                        Catch ex3 As Exception
                            ' Only an error whose lower-cased message contains "already exists" is
                            ' tolerated, and If(ex3.Message, "") guards against a null message.
                            ' Any other error is rethrown to the outer Catch, which rolls back.
                            If Not If(ex3.Message, "").ToLower().Contains("already exists") Then 'ok if table/column already present
                                Throw
                            End If
                        End Try
                    End Using

                    ' No WHERE clause, so every Setup row gets the version 2.349.
                    Using updVer2 As New SQLiteCommand("UPDATE Setup SET dbver = @dbver;", sqlConnection2, tx3)
                        updVer2.Parameters.AddWithValue("@dbver", "2.349")
                        updVer2.ExecuteNonQuery()
                    End Using

                    ' Committing makes the new table and the new version visible together.
                    tx3.Commit()
                Catch ex4 As Exception
                    Try : tx3.Rollback() : Catch : End Try
                    MsgBox("Schema/dbver Update Failed: " & ex4.Message, MsgBoxStyle.Exclamation, "Upgrade")
                    Exit Sub
                End Try
            End Using
        End Using
    End Sub

End Class
