Imports DAO
Imports System.Data.SQLite
Imports Microsoft.Office.Interop

Partial Friend Class Form23
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies every timeclock row from the Access file into SQLite, empties the Access table,
    ''' reports, then calls accountingACCDB. Every method here has this shape and ends by calling
    ''' the next one, so a single call to this method runs steps 10 through 17 in a fixed order and
    ''' then hands off to setup2ACCDB, each step running inside the previous one's call.
    ''' </summary>
    Private Sub timeclockACCDB()
        ' Each step opens its own pair of connections to files in the application's startup
        ' folder; the Access side goes through the ACE OLE DB provider with a database password in
        ' the connection string.
        Dim access2 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim SQLlite As SQLiteConnection
        Dim reader As System.Data.OleDb.OleDbDataReader
        Dim select2 As New System.Data.OleDb.OleDbCommand("SELECT * FROM timeclock", access2)
        Dim Delete As New System.Data.OleDb.OleDbCommand("DELETE FROM timeclock", access2)

        access2.Open()
        Try
        ' The reader streams rows forward only and needs access2 to stay open until the loop has
        ' read the last row.
        reader = select2.ExecuteReader

        SQLlite = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLlite.Open()
        Dim tx As SQLiteTransaction = SQLlite.BeginTransaction()

        ' Each source row becomes one insert. All inserts run in one transaction, so SQLite
        ' commits them together only after the loop has finished.
        Do While reader.Read

            ' A new command is built and disposed for every row. The bracketed [Date] quotes that
            ' column name as an identifier.
            Using insert As SQLiteCommand = _
                New SQLiteCommand("INSERT INTO timeclock (empnumber,[Date],in1,out1,in2,out2,in3,out3) VALUES (@empnumber,@Date,@in1,@out1,@in2,@out2,@in3,@out3)", SQLlite)

                ' Each parameter takes its value, and its type, from the same-named column of the
                ' current row; a DBNull read from Access reaches SQLite as NULL.
                insert.Parameters.AddWithValue("@empnumber", reader("empnumber"))
                insert.Parameters.AddWithValue("@Date", reader("Date"))
                insert.Parameters.AddWithValue("@in1", reader("in1"))
                insert.Parameters.AddWithValue("@out1", reader("out1"))
                insert.Parameters.AddWithValue("@in2", reader("in2"))
                insert.Parameters.AddWithValue("@out2", reader("out2"))
                insert.Parameters.AddWithValue("@in3", reader("in3"))
                insert.Parameters.AddWithValue("@out3", reader("out3"))
                insert.ExecuteNonQuery()

            End Using

            ' Incremented only after ExecuteNonQuery returns, so a row whose insert throws is not
            ' counted.
            k = k + 1
        Loop
        ' Written once per table rather than per row, so the label stays the same while a large
        ' table is copied, then jumps to the new total.
        Label11.Text = "Status: " & k & " records copied..."
        tx.Commit()
        ' The Access rows are deleted only after all of them have been inserted and committed. If
        ' an insert throws, this line is never reached and the Access table keeps its rows, while
        ' the rows already inserted are rolled back when the SQLite connection is closed.
        reader.Close()
        Delete.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        access2.Close()
        If SQLlite IsNot Nothing Then SQLlite.Close()
        End Try
        ' The message box is modal, so the next table is not touched until the user dismisses it;
        ' the step number in the text is fixed in each method.
        MsgBox("Table 10 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Calling the next step here nests the chain, so this method returns only after every
        ' later step, including setup2ACCDB, has returned.
        accountingACCDB()
    End Sub

    ''' <summary>
    ''' Copies the accounting table's nine columns the same way. The SQLite table is not cleared
    ''' first, so the copied rows are added to whatever it already holds.
    ''' </summary>
    Private Sub accountingACCDB()
        Dim access2 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim SQLlite As SQLiteConnection
        Dim reader As System.Data.OleDb.OleDbDataReader
        Dim select2 As New System.Data.OleDb.OleDbCommand("SELECT * FROM accounting", access2)
        Dim Delete As New System.Data.OleDb.OleDbCommand("DELETE FROM accounting", access2)

        access2.Open()
        Try
        reader = select2.ExecuteReader

        SQLlite = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLlite.Open()
        Dim tx As SQLiteTransaction = SQLlite.BeginTransaction()

        Do While reader.Read

            ' The column list and the VALUES placeholders must match one for one. The parameters
            ' are added by name, so the order of the AddWithValue calls below does not decide
            ' which column gets which value.
            Using insert As SQLiteCommand = _
                New SQLiteCommand("INSERT INTO accounting (checkid,Description,withdrawal,deposit,Category,cleared,[Date],payee,accountid) VALUES (@checkid, @Description, @withdrawal, @deposit, @Category, @cleared, @Date, @payee, @accountid)", SQLlite)

                insert.Parameters.AddWithValue("@checkid", reader("checkid"))
                insert.Parameters.AddWithValue("@Description", reader("Description"))
                insert.Parameters.AddWithValue("@withdrawal", reader("withdrawal"))
                insert.Parameters.AddWithValue("@deposit", reader("deposit"))
                insert.Parameters.AddWithValue("@Category", reader("Category"))
                insert.Parameters.AddWithValue("@cleared", reader("cleared"))
                insert.Parameters.AddWithValue("@Date", reader("Date"))
                insert.Parameters.AddWithValue("@payee", reader("payee"))
                insert.Parameters.AddWithValue("@accountid", reader("accountid"))
                insert.ExecuteNonQuery()

            End Using

            k = k + 1
        Loop
        Label11.Text = "Status: " & k & " records copied..."
        tx.Commit()
        ' As in every step, the source is emptied only once all of its rows have been inserted.
        reader.Close()
        Delete.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        access2.Close()
        If SQLlite IsNot Nothing Then SQLlite.Close()
        End Try
        MsgBox("Table 11 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Step 12 runs inside this call.
        cashbalanceACCDB()
    End Sub

    ''' <summary>
    ''' Same copy pattern, but the SQLite cashbalance table is emptied before any insert, so after
    ''' this step it holds exactly the rows read from Access rather than old rows plus new ones. An
    ''' emptied Access table, as a rerun finds it, leaves the SQLite rows as they are.
    ''' </summary>
    Private Sub cashbalanceACCDB()
        Dim access2 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim SQLlite As SQLiteConnection
        Dim reader As System.Data.OleDb.OleDbDataReader
        Dim select2 As New System.Data.OleDb.OleDbCommand("SELECT * FROM cashbalance", access2)
        Dim deleteCmd As SQLiteCommand
        Dim Delete As New System.Data.OleDb.OleDbCommand("DELETE FROM cashbalance", access2)

        access2.Open()
        Try
        reader = select2.ExecuteReader

        SQLlite = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLlite.Open()
        ' The clear runs after the reader is open but before the loop. If the Access table has no
        ' rows, as a rerun finds it, the clear is skipped, the loop body never runs and SQLite
        ' cashbalance keeps its rows, with k unchanged.
        deleteCmd = New SQLiteCommand("DELETE FROM cashbalance", SQLlite)
        If reader.HasRows Then deleteCmd.ExecuteNonQuery()

        Do While reader.Read

            ' Twenty columns, coin1 to coin10 and bill1 to bill10, each copied to the column of
            ' the same name.
            Using insert As SQLiteCommand = _
                New SQLiteCommand("INSERT INTO cashbalance (coin1,coin2,coin3,coin4,coin5,coin6,coin7,coin8,coin9,coin10,bill1,bill2,bill3,bill4,bill5,bill6,bill7,bill8,bill9,bill10) VALUES (@coin1, @coin2, @coin3, @coin4, @coin5, @coin6, @coin7, @coin8, @coin9, @coin10, @bill1, @bill2, @bill3, @bill4, @bill5, @bill6, @bill7, @bill8, @bill9, @bill10)", SQLlite)

                insert.Parameters.AddWithValue("@coin1", reader("coin1"))
                insert.Parameters.AddWithValue("@coin2", reader("coin2"))
                insert.Parameters.AddWithValue("@coin3", reader("coin3"))
                insert.Parameters.AddWithValue("@coin4", reader("coin4"))
                insert.Parameters.AddWithValue("@coin5", reader("coin5"))
                insert.Parameters.AddWithValue("@coin6", reader("coin6"))
                insert.Parameters.AddWithValue("@coin7", reader("coin7"))
                insert.Parameters.AddWithValue("@coin8", reader("coin8"))
                insert.Parameters.AddWithValue("@coin9", reader("coin9"))
                insert.Parameters.AddWithValue("@coin10", reader("coin10"))
                insert.Parameters.AddWithValue("@bill1", reader("bill1"))
                insert.Parameters.AddWithValue("@bill2", reader("bill2"))
                insert.Parameters.AddWithValue("@bill3", reader("bill3"))
                insert.Parameters.AddWithValue("@bill4", reader("bill4"))
                insert.Parameters.AddWithValue("@bill5", reader("bill5"))
                insert.Parameters.AddWithValue("@bill6", reader("bill6"))
                insert.Parameters.AddWithValue("@bill7", reader("bill7"))
                insert.Parameters.AddWithValue("@bill8", reader("bill8"))
                insert.Parameters.AddWithValue("@bill9", reader("bill9"))
                insert.Parameters.AddWithValue("@bill10", reader("bill10"))

                insert.ExecuteNonQuery()

            End Using

            k = k + 1
        Loop
        Label11.Text = "Status: " & k & " records copied..."
        ' Unlike the target, which was cleared at the start, the Access table is cleared only at
        ' the end.
        reader.Close()
        Delete.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        access2.Close()
        If SQLlite IsNot Nothing Then SQLlite.Close()
        End Try
        MsgBox("Table 12 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        mainsubmenubuttonsACCDB()
    End Sub

    ''' <summary>
    ''' Copies the eight button columns and, like cashbalanceACCDB, empties the SQLite table first,
    ''' so this step replaces the target's contents instead of adding to them. An emptied Access
    ''' table, as a rerun finds it, leaves the SQLite rows as they are.
    ''' </summary>
    Private Sub mainsubmenubuttonsACCDB()
        Dim access2 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim SQLlite As SQLiteConnection
        Dim reader As System.Data.OleDb.OleDbDataReader
        Dim select2 As New System.Data.OleDb.OleDbCommand("SELECT * FROM mainsubmenubuttons", access2)
        Dim deleteCmd As SQLiteCommand
        Dim Delete As New System.Data.OleDb.OleDbCommand("DELETE FROM mainsubmenubuttons", access2)

        access2.Open()
        Try
        reader = select2.ExecuteReader

        SQLlite = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLlite.Open()
        ' Runs before the first insert. Without it, each run of this step would add the Access
        ' rows on top of the rows already in the table. Skipped when the Access table is empty.
        deleteCmd = New SQLiteCommand("DELETE FROM mainsubmenubuttons", SQLlite)
        If reader.HasRows Then deleteCmd.ExecuteNonQuery()

        Do While reader.Read

            Using insert As SQLiteCommand = _
                New SQLiteCommand("INSERT INTO mainsubmenubuttons (button1,button2,button3,button4,button5,button6,button7,button8) VALUES (@button1, @button2, @button3, @button4, @button5, @button6, @button7, @button8)", SQLlite)

                insert.Parameters.AddWithValue("@button1", reader("button1"))
                insert.Parameters.AddWithValue("@button2", reader("button2"))
                insert.Parameters.AddWithValue("@button3", reader("button3"))
                insert.Parameters.AddWithValue("@button4", reader("button4"))
                insert.Parameters.AddWithValue("@button5", reader("button5"))
                insert.Parameters.AddWithValue("@button6", reader("button6"))
                insert.Parameters.AddWithValue("@button7", reader("button7"))
                insert.Parameters.AddWithValue("@button8", reader("button8"))
                insert.ExecuteNonQuery()

            End Using

            k = k + 1
        Loop
        ' k now also includes every row copied by the steps before this one.
        Label11.Text = "Status: " & k & " records copied..."
        reader.Close()
        Delete.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        access2.Close()
        If SQLlite IsNot Nothing Then SQLlite.Close()
        End Try
        MsgBox("Table 13 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        MerchantWareACCDB()
    End Sub

    ''' <summary>
    ''' Copies a four-column processor settings table. The target is not cleared first.
    ''' </summary>
    Private Sub MerchantWareACCDB()
        Dim access2 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim SQLlite As SQLiteConnection
        Dim reader As System.Data.OleDb.OleDbDataReader
        Dim select2 As New System.Data.OleDb.OleDbCommand("SELECT * FROM MerchantWare", access2)
        Dim Delete As New System.Data.OleDb.OleDbCommand("DELETE FROM MerchantWare", access2)

        access2.Open()
        Try
        reader = select2.ExecuteReader

        SQLlite = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLlite.Open()
        Dim tx As SQLiteTransaction = SQLlite.BeginTransaction()

        Do While reader.Read

            ' The target uses the column name Key1, while the reader supplies the column Key.
            Using insert As SQLiteCommand = _
                New SQLiteCommand("INSERT INTO MerchantWare (accountname,SiteID,Key1,ForcedDuplicates) VALUES (@accountname, @SiteID, @Key1, @ForcedDuplicates)", SQLlite)

                insert.Parameters.AddWithValue("@accountname", reader("accountname"))
                insert.Parameters.AddWithValue("@SiteID", reader("SiteID"))
                ' This is the only place where the reader column and the insert column have
                ' different names. The value read from Key is stored in Key1.
                insert.Parameters.AddWithValue("@Key1", reader("Key"))
                insert.Parameters.AddWithValue("@ForcedDuplicates", reader("ForcedDuplicates"))
                insert.ExecuteNonQuery()

            End Using

            k = k + 1
        Loop
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        ' With an empty source table nothing is inserted, the delete removes nothing, and the step
        ' still reports success.
        reader.Close()
        Delete.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        access2.Close()
        If SQLlite IsNot Nothing Then SQLlite.Close()
        End Try
        MsgBox("Table 14 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        PCChargeACCDB()
    End Sub

    ''' <summary>
    ''' Copies nine processor connection columns. The target is not cleared first.
    ''' </summary>
    Private Sub PCChargeACCDB()
        Dim access2 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim SQLlite As SQLiteConnection
        Dim reader As System.Data.OleDb.OleDbDataReader
        Dim select2 As New System.Data.OleDb.OleDbCommand("SELECT * FROM PCCharge", access2)
        Dim Delete As New System.Data.OleDb.OleDbCommand("DELETE FROM PCCharge", access2)

        access2.Open()
        Try
        reader = select2.ExecuteReader

        SQLlite = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLlite.Open()
        Dim tx As SQLiteTransaction = SQLlite.BeginTransaction()

        Do While reader.Read

            ' [password] is bracketed like [Date] in the other steps. The list has nine columns
            ' and nine placeholders. There is no space before VALUES, and SQLite still parses the
            ' statement because the closing parenthesis ends the column list.
            Using insert As SQLiteCommand = _
                New SQLiteCommand("INSERT INTO PCCharge (UserID,[password],IPaddress,port,processor,MerchantNum,swipetimeout,usbdevice, activated)VALUES (@UserID, @password, @IPaddress, @port, @processor, @MerchantNum, @swipetimeout, @usbdevice, @activated)", SQLlite)

                insert.Parameters.AddWithValue("@UserID", reader("UserID"))
                insert.Parameters.AddWithValue("@password", reader("password"))
                insert.Parameters.AddWithValue("@IPaddress", reader("IPaddress"))
                insert.Parameters.AddWithValue("@port", reader("port"))
                insert.Parameters.AddWithValue("@processor", reader("processor"))
                insert.Parameters.AddWithValue("@MerchantNum", reader("MerchantNum"))
                insert.Parameters.AddWithValue("@swipetimeout", reader("swipetimeout"))
                insert.Parameters.AddWithValue("@usbdevice", reader("usbdevice"))
                insert.Parameters.AddWithValue("@activated", reader("activated"))
                insert.ExecuteNonQuery()

            End Using

            k = k + 1
        Loop
        tx.Commit()
        ' The same cumulative label update as in the other steps.
        Label11.Text = "Status: " & k & " records copied..."
        reader.Close()
        Delete.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        access2.Close()
        If SQLlite IsNot Nothing Then SQLlite.Close()
        End Try
        MsgBox("Table 15 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        refundsACCDB()
    End Sub

    ''' <summary>
    ''' Copies the three refund columns, date, amount and invoiceid, and appends them to whatever
    ''' the SQLite table already holds.
    ''' </summary>
    Private Sub refundsACCDB()
        Dim access2 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim SQLlite As SQLiteConnection
        Dim reader As System.Data.OleDb.OleDbDataReader
        Dim select2 As New System.Data.OleDb.OleDbCommand("SELECT * FROM Refunds", access2)
        Dim Delete As New System.Data.OleDb.OleDbCommand("DELETE FROM Refunds", access2)

        access2.Open()
        Try
        reader = select2.ExecuteReader

        SQLlite = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLlite.Open()
        Dim tx As SQLiteTransaction = SQLlite.BeginTransaction()

        Do While reader.Read

            ' Date is bracketed as an identifier here too.
            Using insert As SQLiteCommand = _
                New SQLiteCommand("INSERT INTO Refunds ([Date],Amount,invoiceid) VALUES (@Date, @Amount, @invoiceid)", SQLlite)

                insert.Parameters.AddWithValue("@Date", reader("Date"))
                insert.Parameters.AddWithValue("@Amount", reader("Amount"))
                insert.Parameters.AddWithValue("@invoiceid", reader("invoiceid"))
                insert.ExecuteNonQuery()

            End Using

            k = k + 1
        Loop
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        ' Refund rows leave the Access file only after all of them have been written to SQLite.
        reader.Close()
        Delete.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        access2.Close()
        If SQLlite IsNot Nothing Then SQLlite.Close()
        End Try
        MsgBox("Table 16 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        XCHARGEACCDB()
    End Sub

    ''' <summary>
    ''' The last step in this chain. It copies four columns the same way, appends to the target, and
    ''' then hands control to setup2ACCDB.
    ''' </summary>
    Private Sub XCHARGEACCDB()
        Dim access2 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim SQLlite As SQLiteConnection
        Dim reader As System.Data.OleDb.OleDbDataReader
        Dim select2 As New System.Data.OleDb.OleDbCommand("SELECT * FROM XCHARGE", access2)
        Dim Delete As New System.Data.OleDb.OleDbCommand("DELETE FROM XCHARGE", access2)

        access2.Open()
        Try
        reader = select2.ExecuteReader

        SQLlite = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLlite.Open()
        Dim tx As SQLiteTransaction = SQLlite.BeginTransaction()

        Do While reader.Read

            Using insert As SQLiteCommand = _
                New SQLiteCommand("INSERT INTO XCHARGE (UserID,[password],MerchantID,xcpath) VALUES (@UserID, @password, @MerchantID, @xcpath)", SQLlite)

                ' The same same-name mapping from reader columns to parameters that the other
                ' steps use.
                insert.Parameters.AddWithValue("@UserID", reader("UserID"))
                insert.Parameters.AddWithValue("@password", reader("password"))
                insert.Parameters.AddWithValue("@MerchantID", reader("MerchantID"))
                insert.Parameters.AddWithValue("@xcpath", reader("xcpath"))
                insert.ExecuteNonQuery()

            End Using

            k = k + 1
        Loop
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        reader.Close()
        Delete.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        access2.Close()
        ' Both connections are closed before the next step runs, so the chain never holds two
        ' steps' connections open at once.
        If SQLlite IsNot Nothing Then SQLlite.Close()
        End Try
        MsgBox("Table 17 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' When setup2ACCDB returns, each earlier step returns in turn back to whoever called
        ' timeclockACCDB.
        setup2ACCDB()
    End Sub


End Class
