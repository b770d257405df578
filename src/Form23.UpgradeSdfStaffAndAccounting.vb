Partial Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every row of the Cross table from the encrypted rm.sdf file into RM.db3, empties the
    ''' source table, reports, then calls the appointments step. Each method below follows the same
    ''' read, insert, delete and chain pattern and ends by calling the next one, so one call here
    ''' drives the whole rest of the sequence.
    ''' </summary>
    Private Sub crossSDF()
        ' Both files are found next to the executable through Application.StartupPath, so the copy
        ' works on whichever rm.sdf and RM.db3 sit in the program folder.
        Dim SQLCE As New System.Data.SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLITE As System.Data.SQLite.SQLiteConnection
        ' Cross is bracketed because CROSS is an SQL keyword. The same bracketing protects the
        ' Date column in later inserts.
        Dim cmd3 As New System.Data.SqlServerCe.SqlCeCommand("SELECT * FROM [Cross]", SQLCE)
        ' The delete command is built now but only runs after the loop, on the same connection the
        ' reader uses.
        Dim cmd4 As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM [Cross]", SQLCE)
        Dim reader3 As System.Data.SqlServerCe.SqlCeDataReader
        SQLCE.Open()
        Try
        ' The forward-only reader streams rows one at a time instead of loading the table into
        ' memory. It stays open through the loop and the source delete.
        reader3 = cmd3.ExecuteReader
        SQLITE = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        SQLITE.Open()
        Dim tx As System.Data.SQLite.SQLiteTransaction = SQLITE.BeginTransaction()
        ' An empty source table skips the loop entirely. Nothing is inserted and k is unchanged,
        ' and the delete below still runs and affects no rows.
        While reader3.Read
            ' A new command is built for every row and disposed by Using. Parameters bind by name,
            ' so the order of the AddWithValue calls need not match the column list.
            Using cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO [Cross] (invoiceid,lineid,itemid,qty,price,tax,tax2,customerid) VALUES (@invoiceid, @lineid, @itemid, @qty, @price, @tax, @tax2, @customerid)", SQLITE)
                ' Item looks up each column by name, so a source column that is missing or renamed
                ' throws here. DBNull values pass through and are stored as NULL.
                cmd.Parameters.AddWithValue("@invoiceid", reader3.Item("invoiceid"))
                cmd.Parameters.AddWithValue("@lineid", reader3.Item("lineid"))
                cmd.Parameters.AddWithValue("@itemid", reader3.Item("itemid"))
                cmd.Parameters.AddWithValue("@qty", reader3.Item("qty"))
                cmd.Parameters.AddWithValue("@price", reader3.Item("price"))
                cmd.Parameters.AddWithValue("@tax", reader3.Item("tax"))
                cmd.Parameters.AddWithValue("@tax2", reader3.Item("tax2"))
                cmd.Parameters.AddWithValue("@customerid", reader3.Item("customerid"))
                cmd.ExecuteNonQuery()
            End Using
            ' Counted only after ExecuteNonQuery returns, so an insert that throws is never
            ' counted.
            k = k + 1
        End While
        tx.Commit()
        ' Updated once per table rather than per row. For example, if k was 500 on entry and Cross
        ' held 120 rows, the label reads Status: 620 records copied...
        Label11.Text = "Status: " & k & " records copied..."
        ' Emptying the source comes only after every row has been inserted. If any insert throws,
        ' this line is never reached and the source keeps all its rows. The rows already written
        ' to RM.db3 are rolled back, and no later step runs.
        cmd4.ExecuteNonQuery()
        Finally
        If reader3 IsNot Nothing Then reader3.Close()
        SQLCE.Close()
        ' Closed before the message box, so neither file is held open while the program waits on
        ' the user.
        If SQLITE IsNot Nothing Then SQLITE.Close()
        End Try
        ' The modal message box pauses the chain until the user dismisses it, so each table needs
        ' one click to continue.
        MsgBox("Table 7 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Control passes straight into the next copy step, so the calls nest. This method returns
        ' only after every later step has finished.
        appointmentsSDF()
    End Sub

    ''' <summary>
    ''' Same copy pattern for the Appointments table. Eight columns, including the bracketed Date,
    ''' are copied row by row before the source is emptied and the employee step begins.
    ''' </summary>
    Private Sub appointmentsSDF()
        Dim SQLCE As New System.Data.SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLITE As System.Data.SQLite.SQLiteConnection
        Dim cmd3 As New System.Data.SqlServerCe.SqlCeCommand("SELECT * FROM Appointments", SQLCE)
        Dim cmd4 As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM Appointments", SQLCE)
        Dim reader3 As System.Data.SqlServerCe.SqlCeDataReader
        SQLCE.Open()
        Try
        reader3 = cmd3.ExecuteReader
        SQLITE = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        SQLITE.Open()
        Dim tx As System.Data.SQLite.SQLiteTransaction = SQLITE.BeginTransaction()
        While reader3.Read
            ' Only Date needs brackets in this column list. The @Date parameter name and the
            ' reader key Date are used plain.
            Using cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO Appointments (FromTime,FromTime1,ToTime,[Date],Name,phone,Comments,employee) VALUES (@FromTime, @FromTime1, @ToTime, @Date, @Name, @phone, @Comments, @employee)", SQLITE)
                cmd.Parameters.AddWithValue("@FromTime", reader3.Item("FromTime"))
                cmd.Parameters.AddWithValue("@FromTime1", reader3.Item("FromTime1"))
                cmd.Parameters.AddWithValue("@ToTime", reader3.Item("ToTime"))
                cmd.Parameters.AddWithValue("@Date", reader3.Item("Date"))
                cmd.Parameters.AddWithValue("@Name", reader3.Item("Name"))
                cmd.Parameters.AddWithValue("@phone", reader3.Item("phone"))
                cmd.Parameters.AddWithValue("@Comments", reader3.Item("Comments"))
                cmd.Parameters.AddWithValue("@employee", reader3.Item("employee"))
                cmd.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        cmd4.ExecuteNonQuery()
        Finally
        If reader3 IsNot Nothing Then reader3.Close()
        SQLCE.Close()
        If SQLITE IsNot Nothing Then SQLITE.Close()
        End Try
        MsgBox("Table 8 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        employeeSDF()
    End Sub

    ''' <summary>
    ''' Copies the Employee table, which has the widest row in this chain: 33 columns per insert,
    ''' each read by name from the source row.
    ''' </summary>
    Private Sub employeeSDF()
        Dim SQLCE As New System.Data.SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLITE As System.Data.SQLite.SQLiteConnection
        Dim cmd3 As New System.Data.SqlServerCe.SqlCeCommand("SELECT * FROM Employee", SQLCE)
        Dim cmd4 As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM Employee", SQLCE)
        Dim reader3 As System.Data.SqlServerCe.SqlCeDataReader
        SQLCE.Open()
        Try
        reader3 = cmd3.ExecuteReader
        SQLITE = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        SQLITE.Open()
        Dim tx As System.Data.SQLite.SQLiteTransaction = SQLITE.BeginTransaction()
        While reader3.Read
            ' The column list, the VALUES list and the AddWithValue calls below must all name the
            ' same 33 fields for every placeholder to receive a value. A name that differs in any
            ' one of the three places breaks only that field's binding.
            Using cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO Employee (empnumber,empfn,empln,payrate,dednotes,deduction1,deduction2,deduction3,hourly,commision,EmpPass,pass1,pass2,pass3,pass4,pass5,pass6,pass7,pass8,pass9,pass10,pass11,pass12,Street,city,State,Zip,home,Cell,hire,birth,Email,Comments) VALUES (@empnumber, @empfn, @empln, @payrate, @dednotes, @deduction1, @deduction2, @deduction3, @hourly, @commision, @EmpPass, @pass1, @pass2, @pass3, @pass4, @pass5, @pass6, @pass7, @pass8, @pass9, @pass10, @pass11,@pass12, @Street, @city, @State, @Zip, @home, @Cell, @hire, @birth, @Email, @Comments)", SQLITE)
                cmd.Parameters.AddWithValue("@empnumber", reader3.Item("empnumber"))
                cmd.Parameters.AddWithValue("@empfn", reader3.Item("empfn"))
                cmd.Parameters.AddWithValue("@empln", reader3.Item("empln"))
                cmd.Parameters.AddWithValue("@payrate", reader3.Item("payrate"))
                cmd.Parameters.AddWithValue("@dednotes", reader3.Item("dednotes"))
                cmd.Parameters.AddWithValue("@deduction1", reader3.Item("deduction1"))
                cmd.Parameters.AddWithValue("@deduction2", reader3.Item("deduction2"))
                cmd.Parameters.AddWithValue("@deduction3", reader3.Item("deduction3"))
                cmd.Parameters.AddWithValue("@hourly", reader3.Item("hourly"))
                cmd.Parameters.AddWithValue("@commision", reader3.Item("commision"))
                ' EmpPass and pass1 through pass12 are copied exactly as stored, with no change to
                ' their values on the way.
                cmd.Parameters.AddWithValue("@EmpPass", reader3.Item("EmpPass"))
                cmd.Parameters.AddWithValue("@pass1", reader3.Item("pass1"))
                cmd.Parameters.AddWithValue("@pass2", reader3.Item("pass2"))
                cmd.Parameters.AddWithValue("@pass3", reader3.Item("pass3"))
                cmd.Parameters.AddWithValue("@pass4", reader3.Item("pass4"))
                cmd.Parameters.AddWithValue("@pass5", reader3.Item("pass5"))
                cmd.Parameters.AddWithValue("@pass6", reader3.Item("pass6"))
                cmd.Parameters.AddWithValue("@pass7", reader3.Item("pass7"))
                cmd.Parameters.AddWithValue("@pass8", reader3.Item("pass8"))
                cmd.Parameters.AddWithValue("@pass9", reader3.Item("pass9"))
                cmd.Parameters.AddWithValue("@pass10", reader3.Item("pass10"))
                cmd.Parameters.AddWithValue("@pass11", reader3.Item("pass11"))
                cmd.Parameters.AddWithValue("@pass12", reader3.Item("pass12"))
                cmd.Parameters.AddWithValue("@Street", reader3.Item("Street"))
                cmd.Parameters.AddWithValue("@city", reader3.Item("city"))
                cmd.Parameters.AddWithValue("@State", reader3.Item("State"))
                cmd.Parameters.AddWithValue("@Zip", reader3.Item("Zip"))
                cmd.Parameters.AddWithValue("@home", reader3.Item("home"))
                cmd.Parameters.AddWithValue("@Cell", reader3.Item("Cell"))
                cmd.Parameters.AddWithValue("@hire", reader3.Item("hire"))
                cmd.Parameters.AddWithValue("@birth", reader3.Item("birth"))
                cmd.Parameters.AddWithValue("@Email", reader3.Item("Email"))
                cmd.Parameters.AddWithValue("@Comments", reader3.Item("Comments"))
                cmd.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        ' As in the other steps, this shows the cumulative count, not the number of employees
        ' alone.
        Label11.Text = "Status: " & k & " records copied..."
        cmd4.ExecuteNonQuery()
        Finally
        If reader3 IsNot Nothing Then reader3.Close()
        SQLCE.Close()
        If SQLITE IsNot Nothing Then SQLITE.Close()
        End Try
        MsgBox("Table 9 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Continues with the time clock step, which copies rows keyed by the same empnumber
        ' column.
        timeclockSDF()
    End Sub

    ''' <summary>
    ''' Copies timeclock rows, each holding an employee number, a date and three in/out pairs, moved
    ''' field for field into the same column names.
    ''' </summary>
    Private Sub timeclockSDF()
        Dim SQLCE As New System.Data.SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLITE As System.Data.SQLite.SQLiteConnection
        Dim cmd3 As New System.Data.SqlServerCe.SqlCeCommand("SELECT * FROM timeclock", SQLCE)
        Dim cmd4 As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM timeclock", SQLCE)
        Dim reader3 As System.Data.SqlServerCe.SqlCeDataReader
        SQLCE.Open()
        Try
        reader3 = cmd3.ExecuteReader
        SQLITE = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        SQLITE.Open()
        Dim tx As System.Data.SQLite.SQLiteTransaction = SQLITE.BeginTransaction()
        While reader3.Read
            ' Source NULLs in unused in/out pairs arrive as DBNull and are written as NULL, so
            ' empty pairs stay empty in RM.db3.
            Using cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO timeclock (empnumber,[Date],in1,out1,in2,out2,in3,out3) VALUES (@empnumber,@Date,@in1,@out1,@in2,@out2,@in3,@out3)", SQLITE)
                cmd.Parameters.AddWithValue("@empnumber", reader3.Item("empnumber"))
                cmd.Parameters.AddWithValue("@Date", reader3.Item("Date"))
                cmd.Parameters.AddWithValue("@in1", reader3.Item("in1"))
                cmd.Parameters.AddWithValue("@out1", reader3.Item("out1"))
                cmd.Parameters.AddWithValue("@in2", reader3.Item("in2"))
                cmd.Parameters.AddWithValue("@out2", reader3.Item("out2"))
                cmd.Parameters.AddWithValue("@in3", reader3.Item("in3"))
                cmd.Parameters.AddWithValue("@out3", reader3.Item("out3"))
                cmd.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        cmd4.ExecuteNonQuery()
        Finally
        If reader3 IsNot Nothing Then reader3.Close()
        SQLCE.Close()
        If SQLITE IsNot Nothing Then SQLITE.Close()
        End Try
        MsgBox("Table 10 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        accountingSDF()
    End Sub

    ''' <summary>
    ''' Copies the accounting ledger rows, nine columns each, including withdrawal, deposit and
    ''' cleared values. It then empties the source and moves to the cash balance step.
    ''' </summary>
    Private Sub accountingSDF()
        Dim SQLCE As New System.Data.SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLITE As System.Data.SQLite.SQLiteConnection
        Dim cmd3 As New System.Data.SqlServerCe.SqlCeCommand("SELECT * FROM accounting", SQLCE)
        Dim cmd4 As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM accounting", SQLCE)
        Dim reader3 As System.Data.SqlServerCe.SqlCeDataReader
        SQLCE.Open()
        Try
        reader3 = cmd3.ExecuteReader
        SQLITE = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        SQLITE.Open()
        Dim tx As System.Data.SQLite.SQLiteTransaction = SQLITE.BeginTransaction()
        While reader3.Read
            ' Values are bound as parameters rather than concatenated into the SQL, so text in
            ' Description or payee that contains quotes is stored unchanged.
            Using cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO accounting (checkid,Description,withdrawal,deposit,Category,cleared,[Date],payee,accountid) VALUES (@checkid, @Description, @withdrawal, @deposit, @Category, @cleared, @Date, @payee, @accountid)", SQLITE)
                cmd.Parameters.AddWithValue("@checkid", reader3.Item("checkid"))
                cmd.Parameters.AddWithValue("@Description", reader3.Item("Description"))
                cmd.Parameters.AddWithValue("@withdrawal", reader3.Item("withdrawal"))
                cmd.Parameters.AddWithValue("@deposit", reader3.Item("deposit"))
                cmd.Parameters.AddWithValue("@Category", reader3.Item("Category"))
                cmd.Parameters.AddWithValue("@cleared", reader3.Item("cleared"))
                cmd.Parameters.AddWithValue("@Date", reader3.Item("Date"))
                cmd.Parameters.AddWithValue("@payee", reader3.Item("payee"))
                cmd.Parameters.AddWithValue("@accountid", reader3.Item("accountid"))
                cmd.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        cmd4.ExecuteNonQuery()
        Finally
        If reader3 IsNot Nothing Then reader3.Close()
        SQLCE.Close()
        If SQLITE IsNot Nothing Then SQLITE.Close()
        End Try
        MsgBox("Table 11 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        cashbalanceSDF()
    End Sub

    ''' <summary>
    ''' Copies the cashbalance table, but unlike the steps before it, this step first empties the
    ''' destination table. As a result, RM.db3 ends up holding only the rows read in this pass.
    ''' </summary>
    Private Sub cashbalanceSDF()
        Dim SQLCE As New System.Data.SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLITE As System.Data.SQLite.SQLiteConnection
        Dim cmd3 As New System.Data.SqlServerCe.SqlCeCommand("SELECT * FROM cashbalance", SQLCE)
        ' cmd2 is used once, for the destination delete below, and runs on the SQLite connection
        ' rather than the source.
        Dim cmd2 As System.Data.SQLite.SQLiteCommand
        Dim cmd4 As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM cashbalance", SQLCE)
        Dim reader3 As System.Data.SqlServerCe.SqlCeDataReader
        SQLCE.Open()
        Try
        reader3 = cmd3.ExecuteReader
        SQLITE = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        SQLITE.Open()

        ' Clearing the destination before the loop means a rerun replaces these rows instead of
        ' adding a second set. The steps without this line append to whatever RM.db3 already
        ' holds.
        cmd2 = New System.Data.SQLite.SQLiteCommand("DELETE FROM cashbalance", SQLITE)
        cmd2.ExecuteNonQuery()
        While reader3.Read
            ' Twenty count columns, coin1 to coin10 and bill1 to bill10, copied by matching name.
            Using cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO cashbalance (coin1,coin2,coin3,coin4,coin5,coin6,coin7,coin8,coin9,coin10,bill1,bill2,bill3,bill4,bill5,bill6,bill7,bill8,bill9,bill10) VALUES (@coin1, @coin2, @coin3, @coin4, @coin5, @coin6, @coin7, @coin8, @coin9, @coin10, @bill1, @bill2, @bill3, @bill4, @bill5, @bill6, @bill7, @bill8, @bill9, @bill10)", SQLITE)
                cmd.Parameters.AddWithValue("@coin1", reader3.Item("coin1"))
                cmd.Parameters.AddWithValue("@coin2", reader3.Item("coin2"))
                cmd.Parameters.AddWithValue("@coin3", reader3.Item("coin3"))
                cmd.Parameters.AddWithValue("@coin4", reader3.Item("coin4"))
                cmd.Parameters.AddWithValue("@coin5", reader3.Item("coin5"))
                cmd.Parameters.AddWithValue("@coin6", reader3.Item("coin6"))
                cmd.Parameters.AddWithValue("@coin7", reader3.Item("coin7"))
                cmd.Parameters.AddWithValue("@coin8", reader3.Item("coin8"))
                cmd.Parameters.AddWithValue("@coin9", reader3.Item("coin9"))
                cmd.Parameters.AddWithValue("@coin10", reader3.Item("coin10"))
                cmd.Parameters.AddWithValue("@bill1", reader3.Item("bill1"))
                cmd.Parameters.AddWithValue("@bill2", reader3.Item("bill2"))
                cmd.Parameters.AddWithValue("@bill3", reader3.Item("bill3"))
                cmd.Parameters.AddWithValue("@bill4", reader3.Item("bill4"))
                cmd.Parameters.AddWithValue("@bill5", reader3.Item("bill5"))
                cmd.Parameters.AddWithValue("@bill6", reader3.Item("bill6"))
                cmd.Parameters.AddWithValue("@bill7", reader3.Item("bill7"))
                cmd.Parameters.AddWithValue("@bill8", reader3.Item("bill8"))
                cmd.Parameters.AddWithValue("@bill9", reader3.Item("bill9"))
                cmd.Parameters.AddWithValue("@bill10", reader3.Item("bill10"))
                cmd.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        Label11.Text = "Status: " & k & " records copied..."
        ' The source table is emptied only after the destination has been cleared and refilled, so
        ' both deletes bracket the copy.
        cmd4.ExecuteNonQuery()
        Finally
        If reader3 IsNot Nothing Then reader3.Close()
        SQLCE.Close()
        If SQLITE IsNot Nothing Then SQLITE.Close()
        End Try
        MsgBox("Table 12 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        mainsubmenubuttonsSDF()
    End Sub

    ''' <summary>
    ''' Copies the eight-column mainsubmenubuttons rows, using the same destination-first clearing
    ''' as cashbalance. It then hands on to the card-payment settings step.
    ''' </summary>
    Private Sub mainsubmenubuttonsSDF()
        Dim SQLCE As New System.Data.SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLITE As System.Data.SQLite.SQLiteConnection
        Dim cmd3 As New System.Data.SqlServerCe.SqlCeCommand("SELECT * FROM mainsubmenubuttons", SQLCE)
        Dim cmd2 As System.Data.SQLite.SQLiteCommand
        Dim cmd4 As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM mainsubmenubuttons", SQLCE)
        Dim reader3 As System.Data.SqlServerCe.SqlCeDataReader
        SQLCE.Open()
        Try
        reader3 = cmd3.ExecuteReader
        SQLITE = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        SQLITE.Open()
        ' Runs before any insert, so the destination never mixes earlier button rows with the ones
        ' copied here.
        cmd2 = New System.Data.SQLite.SQLiteCommand("DELETE FROM mainsubmenubuttons", SQLITE)
        cmd2.ExecuteNonQuery()
        While reader3.Read
            Using cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO mainsubmenubuttons (button1,button2,button3,button4,button5,button6,button7,button8) VALUES (@button1, @button2, @button3, @button4, @button5, @button6, @button7, @button8)", SQLITE)
                cmd.Parameters.AddWithValue("@button1", reader3.Item("button1"))
                cmd.Parameters.AddWithValue("@button2", reader3.Item("button2"))
                cmd.Parameters.AddWithValue("@button3", reader3.Item("button3"))
                cmd.Parameters.AddWithValue("@button4", reader3.Item("button4"))
                cmd.Parameters.AddWithValue("@button5", reader3.Item("button5"))
                cmd.Parameters.AddWithValue("@button6", reader3.Item("button6"))
                cmd.Parameters.AddWithValue("@button7", reader3.Item("button7"))
                cmd.Parameters.AddWithValue("@button8", reader3.Item("button8"))
                cmd.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        Label11.Text = "Status: " & k & " records copied..."
        cmd4.ExecuteNonQuery()
        Finally
        If reader3 IsNot Nothing Then reader3.Close()
        SQLCE.Close()
        If SQLITE IsNot Nothing Then SQLITE.Close()
        End Try
        MsgBox("Table 13 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        MerchantWareSDF()
    End Sub

    ''' <summary>
    ''' Copies the card-payment account settings, four columns per row. It then empties the source
    ''' and calls the next step.
    ''' </summary>
    Private Sub MerchantWareSDF()
        Dim SQLCE As New System.Data.SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLITE As System.Data.SQLite.SQLiteConnection
        Dim cmd3 As New System.Data.SqlServerCe.SqlCeCommand("SELECT * FROM MerchantWare", SQLCE)
        Dim cmd4 As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM MerchantWare", SQLCE)
        Dim reader3 As System.Data.SqlServerCe.SqlCeDataReader
        SQLCE.Open()
        Try
        reader3 = cmd3.ExecuteReader
        SQLITE = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        SQLITE.Open()
        Dim tx As System.Data.SQLite.SQLiteTransaction = SQLITE.BeginTransaction()
        While reader3.Read
            ' The destination column is Key1 while the source column read below is Key. This is
            ' the one step where the names on the two sides differ.
            Using cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO MerchantWare (accountname,SiteID,Key1,ForcedDuplicates) VALUES (@accountname, @SiteID, @Key1, @ForcedDuplicates)", SQLITE)
                cmd.Parameters.AddWithValue("@accountname", reader3.Item("accountname"))
                cmd.Parameters.AddWithValue("@SiteID", reader3.Item("SiteID"))
                ' Reads source column Key into @Key1, so renaming the column on either side means
                ' changing this line as well as the SQL.
                cmd.Parameters.AddWithValue("@Key1", reader3.Item("Key"))
                cmd.Parameters.AddWithValue("@ForcedDuplicates", reader3.Item("ForcedDuplicates"))
                cmd.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        cmd4.ExecuteNonQuery()
        Finally
        If reader3 IsNot Nothing Then reader3.Close()
        SQLCE.Close()
        If SQLITE IsNot Nothing Then SQLITE.Close()
        End Try
        ' Reports table 14 of 36. The counter is fixed text in each message, so adding or removing
        ' a step means editing the numbers in every later message.
        MsgBox("Table 14 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Hands control to the following step in the chain. This method returns only after that
        ' step and all later ones have finished.
        PCChargeSDF()
    End Sub

End Class
