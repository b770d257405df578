Imports System.Data.OleDb
Imports System.Data.SQLite

Partial Friend Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every invoice header row into RM.db3, clears the Access invoice table and continues
    ''' the chain with inventoryACCDB.
    ''' </summary>
    Private Sub invoiceACCDB()
        ' Application.StartupPath ties the source file to the executable's folder rather than the
        ' current working directory.
        Dim accessConn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteConn As SQLiteConnection
        Dim reader As OleDbDataReader
        Dim readerCmd As New OleDbCommand("SELECT * FROM invoice", accessConn)
        ' Built now but run only after the reader has gone through the whole table, so nothing is
        ' removed before it has been copied.
        Dim deleteCmd As New OleDbCommand("DELETE FROM invoice", accessConn)

        accessConn.Open()
        Try
        ' The reader holds this Access connection until it is closed just before the delete.
        reader = readerCmd.ExecuteReader()

        ' The Password keyword makes System.Data.SQLite open RM.db3 as an encrypted database, so
        ' it must match the key the file was created with.
        sqliteConn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteConn.Open()
        Dim tx As SQLiteTransaction = sqliteConn.BeginTransaction()

        ' On an empty source table the loop body never runs, k stays unchanged, and the delete and
        ' the success message still follow.
        While reader.Read() = True
            ' Date and Time are wrapped in square brackets so they are read as column names;
            ' SQLite accepts this bracket quoting.
            Using Command = New SQLiteCommand("INSERT INTO invoice (invoiceid,[Date],[Time],salesperson,register,locationorsource,payment,MultiPayAmnts,Refunded) VALUES (@invoiceid, @Date, @Time, @salesperson, @register, @locationorsource, @payment, @MultiPayAmnts, @Refunded)", sqliteConn)
                ' Values are passed exactly as read. A null Access field arrives as DBNull and is
                ' stored as NULL, and each parameter's type follows the .NET type of its value, so
                ' Access date fields arrive as DateTime.
                Command.Parameters.AddWithValue("@invoiceid", reader("invoiceid"))
                Command.Parameters.AddWithValue("@Date", reader("Date"))
                Command.Parameters.AddWithValue("@Time", reader("Time"))
                Command.Parameters.AddWithValue("@salesperson", reader("salesperson"))
                Command.Parameters.AddWithValue("@register", reader("register"))
                Command.Parameters.AddWithValue("@locationorsource", reader("locationorsource"))
                Command.Parameters.AddWithValue("@payment", reader("payment"))
                Command.Parameters.AddWithValue("@MultiPayAmnts", reader("MultiPayAmnts"))
                Command.Parameters.AddWithValue("@Refunded", reader("Refunded"))
                ' One transaction wraps the loop, so if a row throws, the rows before it are
                ' rolled back from RM.db3 while rm.pos still holds the whole table, because the
                ' DELETE below has not been reached.
                Command.ExecuteNonQuery()
            End Using
            ' Counted only after ExecuteNonQuery returns, so k reflects rows actually inserted.
            k = k + 1
        End While
        tx.Commit()
        ' Updated once per table, after the loop, rather than per row.
        Label11.Text = "Status: " & k & " records copied..."
        ' Empties the source table on the same Access connection. A later run of the chain
        ' therefore finds already-moved tables empty and copies nothing from them a second time.
        reader.Close()
        deleteCmd.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        accessConn.Close()
        If sqliteConn IsNot Nothing Then sqliteConn.Close()
        End Try

        ' The message is modal, so the next table starts only after the user dismisses it.
        MsgBox("Table 2 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Each table is started from inside the previous method, so the call depth grows with
        ' every step of the chain.
        Call Me.inventoryACCDB()
    End Sub


    ''' <summary>
    ''' Copies stock items, with their supply price, supplier, class and markup, into RM.db3, then
    ''' clears the source and continues with supplierID.
    ''' </summary>
    Private Sub inventoryACCDB()
        Dim accessConn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteConn As SQLiteConnection
        Dim reader As OleDbDataReader
        Dim readerCmd As New OleDbCommand("SELECT * FROM inventory", accessConn)
        Dim deleteCmd As New OleDbCommand("DELETE FROM inventory", accessConn)

        accessConn.Open()
        Try
        reader = readerCmd.ExecuteReader()

        sqliteConn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteConn.Open()
        Dim tx As SQLiteTransaction = sqliteConn.BeginTransaction()
        While reader.Read() = True
            ' Values are bound by parameter name, not by position. Each @name in VALUES must have
            ' a matching AddWithValue below, but the order in which they are added does not
            ' matter.
            Using Command = New SQLiteCommand("INSERT INTO inventory (itemid,supplyprice,datesupplied,Class,weighed,invoicepath,supplierid,markup,Itemdescription,Dtq,Stock,Lsa,Lsan,Comm) VALUES (@itemid, @supplyprice, @datesupplied, @Class, @weighed, @invoicepath, @supplierid, @markup,@Itemdescription, @Dtq, @Stock, @Lsa, @Lsan, @Comm)", sqliteConn)
                Command.Parameters.AddWithValue("@itemid", reader("itemid"))
                Command.Parameters.AddWithValue("@supplyprice", reader("supplyprice"))
                Command.Parameters.AddWithValue("@datesupplied", reader("datesupplied"))
                Command.Parameters.AddWithValue("@Class", reader("Class"))
                Command.Parameters.AddWithValue("@weighed", reader("weighed"))
                Command.Parameters.AddWithValue("@invoicepath", reader("invoicepath"))
                Command.Parameters.AddWithValue("@supplierid", reader("supplierid"))
                Command.Parameters.AddWithValue("@markup", reader("markup"))
                Command.Parameters.AddWithValue("@Itemdescription", reader("Itemdescription"))
                Command.Parameters.AddWithValue("@Dtq", reader("Dtq"))
                Command.Parameters.AddWithValue("@Stock", reader("Stock"))
                Command.Parameters.AddWithValue("@Lsa", reader("Lsa"))
                Command.Parameters.AddWithValue("@Lsan", reader("Lsan"))
                Command.Parameters.AddWithValue("@Comm", reader("Comm"))

                ' One command object is created and disposed per row. The SQL text is the same
                ' each time; only the bound values change.
                Command.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        ' The total now includes the invoice rows as well as these inventory rows.
        Label11.Text = "Status: " & k & " records copied..."
        reader.Close()
        deleteCmd.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        accessConn.Close()
        If sqliteConn IsNot Nothing Then sqliteConn.Close()
        End Try

        MsgBox("Table 3 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Moves on to suppliers only after inventory has been fully copied and cleared.
        Call Me.supplierACCDB()
    End Sub

    ''' <summary>
    ''' Copies supplier rows into RM.db3, clears the source and continues with markupACCDB.
    ''' </summary>
    Private Sub supplierACCDB()
        Dim accessConn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteConn As SQLiteConnection
        Dim reader As OleDbDataReader
        ' SELECT * reads every column, but only the four named in the INSERT reach RM.db3. Because
        ' the Access table is then emptied, data in any other column does not survive the move.
        Dim readerCmd As New OleDbCommand("SELECT * FROM supplier", accessConn)
        Dim deleteCmd As New OleDbCommand("DELETE FROM supplier", accessConn)

        accessConn.Open()
        Try
        reader = readerCmd.ExecuteReader()

        sqliteConn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteConn.Open()
        Dim tx As SQLiteTransaction = sqliteConn.BeginTransaction()
        While reader.Read() = True
            ' supplierid comes last in the column list, but binding by name keeps each value in
            ' its own column.
            Using Command = New SQLiteCommand("INSERT INTO supplier (supplierweb,supplierservice,Comments,supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", sqliteConn)
                Command.Parameters.AddWithValue("@supplierweb", reader("supplierweb"))
                Command.Parameters.AddWithValue("@supplierservice", reader("supplierservice"))
                Command.Parameters.AddWithValue("@Comments", reader("Comments"))
                Command.Parameters.AddWithValue("@supplierid", reader("supplierid"))
                Command.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        reader.Close()
        deleteCmd.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        accessConn.Close()
        If sqliteConn IsNot Nothing Then sqliteConn.Close()
        End Try

        MsgBox("Table 4 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        Call Me.markupACCDB()
    End Sub


    ''' <summary>
    ''' Copies the Markup rows, one per Class with two tax values, then clears the source and
    ''' continues with customerACCDB.
    ''' </summary>
    Private Sub markupACCDB()
        Dim accessConn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteConn As SQLiteConnection
        Dim reader As OleDbDataReader
        Dim readerCmd As New OleDbCommand("SELECT * FROM Markup", accessConn)
        Dim deleteCmd As New OleDbCommand("DELETE FROM Markup", accessConn)

        accessConn.Open()
        Try
        reader = readerCmd.ExecuteReader()

        sqliteConn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteConn.Open()
        Dim tx As SQLiteTransaction = sqliteConn.BeginTransaction()
        While reader.Read() = True
            ' Class is the same field inventory rows carry, so both tables keep the same class
            ' values after the move.
            Using Command = New SQLiteCommand("INSERT INTO Markup (Class,tax,tax2) VALUES (@Class, @tax, @tax2)", sqliteConn)
                Command.Parameters.AddWithValue("@Class", reader("Class"))
                Command.Parameters.AddWithValue("@tax", reader("tax"))
                Command.Parameters.AddWithValue("@tax2", reader("tax2"))
                Command.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        reader.Close()
        deleteCmd.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        accessConn.Close()
        If sqliteConn IsNot Nothing Then sqliteConn.Close()
        End Try

        ' Markup is table 5; customers follow.
        MsgBox("Table 5 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        Call Me.customerACCDB()
    End Sub

    ''' <summary>
    ''' Copies customer records into RM.db3 and clears the source. Unlike the other tables, it first
    ''' empties the target table.
    ''' </summary>
    Private Sub customerACCDB()
        Dim accessConn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteConn As SQLiteConnection
        Dim reader As OleDbDataReader
        Dim readerCmd As New OleDbCommand("SELECT * FROM Customer", accessConn)
        ' Two delete commands with opposite roles: this SQLite one clears the target before
        ' copying, and the OleDb one below clears the source afterwards.
        Dim deleteCmd As SQLiteCommand
        Dim deleteCmd1 As New OleDbCommand("DELETE FROM Customer", accessConn)

        accessConn.Open()
        Try
        reader = readerCmd.ExecuteReader()

        sqliteConn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteConn.Open()
        ' Clears the SQLite Customer table so the result holds only what rm.pos supplies. For
        ' example, if RM.db3 already held 3 customers and rm.pos holds 50, the table ends with 50
        ' rows, not 53. An emptied Access table, as a rerun finds it, leaves the SQLite rows as
        ' they are.
        deleteCmd = New SQLiteCommand("DELETE FROM Customer", sqliteConn)
        If reader.HasRows Then deleteCmd.ExecuteNonQuery()

        While reader.Read() = True
            ' Work is bracketed to quote it as a column name. Picture is passed through unchanged,
            ' so a byte array from Access is stored as a BLOB.
            Using Command = New SQLiteCommand("INSERT INTO Customer (customerid,FName,Lname,mi, Address, city, State, Zip, Country, home, Cell,[Work], Email, birthdate, Picture, Comments, comment2, comment3, specialssent) VALUES (@customerid, @FName, @Lname, @mi, @Address, @city, @State, @Zip, @Country, @home, @Cell, @work, @Email, @birthdate, @Picture, @Comments, @comment2, @comment3, @specialssent)", sqliteConn)
                Command.Parameters.AddWithValue("@customerid", reader("customerid"))
                Command.Parameters.AddWithValue("@FName", reader("FName"))
                Command.Parameters.AddWithValue("@Lname", reader("Lname"))
                Command.Parameters.AddWithValue("@mi", reader("mi"))
                Command.Parameters.AddWithValue("@Address", reader("Address"))
                Command.Parameters.AddWithValue("@city", reader("city"))
                Command.Parameters.AddWithValue("@State", reader("State"))
                Command.Parameters.AddWithValue("@Zip", reader("Zip"))
                Command.Parameters.AddWithValue("@Country", reader("Country"))
                Command.Parameters.AddWithValue("@home", reader("home"))
                Command.Parameters.AddWithValue("@Cell", reader("Cell"))
                Command.Parameters.AddWithValue("@work", reader("work"))
                Command.Parameters.AddWithValue("@Email", reader("Email"))
                Command.Parameters.AddWithValue("@birthdate", reader("birthdate"))
                Command.Parameters.AddWithValue("@Picture", reader("Picture"))
                Command.Parameters.AddWithValue("@Comments", reader("Comments"))
                Command.Parameters.AddWithValue("@comment2", reader("comment2"))
                Command.Parameters.AddWithValue("@comment3", reader("comment3"))
                Command.Parameters.AddWithValue("@specialssent", reader("specialssent"))
                Command.ExecuteNonQuery()

            End Using
            ' k counts customer rows only as inserted; the rows removed from the target earlier
            ' are not subtracted.
            k = k + 1
        End While
        Label11.Text = "Status: " & k & " records copied..."
        ' Clears the source Customer table only after every row has been inserted.
        reader.Close()
        deleteCmd1.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        accessConn.Close()
        If sqliteConn IsNot Nothing Then sqliteConn.Close()
        End Try

        MsgBox("Table 6 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        Call Me.crossACCDB()
    End Sub
    ''' <summary>
    ''' Copies sale lines into RM.db3. Each line ties an invoiceid and lineid to an itemid, a
    ''' quantity, a price, two tax values and a customerid. The source is then cleared and the chain
    ''' continues with appointmentsACCDB.
    ''' </summary>
    Private Sub crossACCDB()
        Dim accessConn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteConn As SQLiteConnection
        Dim reader As OleDbDataReader
        ' Cross is bracketed in both databases because CROSS is an SQL keyword (as in CROSS JOIN).
        Dim readerCmd As New OleDbCommand("SELECT * FROM [Cross]", accessConn)
        Dim deleteCmd As New OleDbCommand("DELETE FROM [Cross]", accessConn)

        accessConn.Open()
        Try
        reader = readerCmd.ExecuteReader()

        sqliteConn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteConn.Open()
        Dim tx As SQLiteTransaction = sqliteConn.BeginTransaction()
        While reader.Read() = True
            ' invoiceid, itemid and customerid are copied as stored, with no check that the
            ' matching invoice, item or customer rows exist in RM.db3.
            Using Command = New SQLiteCommand("INSERT INTO [Cross] (invoiceid,lineid,itemid,qty,price,tax,tax2,customerid) VALUES (@invoiceid, @lineid, @itemid, @qty, @price, @tax, @tax2, @customerid)", sqliteConn)
                Command.Parameters.AddWithValue("@invoiceid", reader("invoiceid"))
                Command.Parameters.AddWithValue("@lineid", reader("lineid"))
                Command.Parameters.AddWithValue("@itemid", reader("itemid"))
                Command.Parameters.AddWithValue("@qty", reader("qty"))
                Command.Parameters.AddWithValue("@price", reader("price"))
                Command.Parameters.AddWithValue("@tax", reader("tax"))
                Command.Parameters.AddWithValue("@tax2", reader("tax2"))
                Command.Parameters.AddWithValue("@customerid", reader("customerid"))
                Command.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        reader.Close()
        deleteCmd.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        accessConn.Close()
        If sqliteConn IsNot Nothing Then sqliteConn.Close()
        End Try

        MsgBox("Table 7 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        Call Me.appointmentsACCDB()
    End Sub

    ''' <summary>
    ''' Copies appointment rows into RM.db3, clears the source and continues with employeeACCDB.
    ''' </summary>
    Private Sub appointmentsACCDB()
        Dim accessConn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteConn As SQLiteConnection
        Dim reader As OleDbDataReader
        Dim readerCmd As New OleDbCommand("SELECT * FROM Appointments", accessConn)
        Dim deleteCmd As New OleDbCommand("DELETE FROM Appointments", accessConn)

        accessConn.Open()
        Try
        reader = readerCmd.ExecuteReader()

        sqliteConn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteConn.Open()
        Dim tx As SQLiteTransaction = sqliteConn.BeginTransaction()
        While reader.Read() = True
            ' Date needs brackets as a column name. FromTime, FromTime1 and ToTime are copied as
            ' three separate values, unchanged.
            Using Command = New SQLiteCommand("INSERT INTO Appointments (FromTime,FromTime1,ToTime,[Date],Name,phone,Comments,employee) VALUES (@FromTime, @FromTime1, @ToTime, @Date, @Name, @phone, @Comments, @employee)", sqliteConn)
                Command.Parameters.AddWithValue("@FromTime", reader("FromTime"))
                Command.Parameters.AddWithValue("@FromTime1", reader("FromTime1"))
                Command.Parameters.AddWithValue("@ToTime", reader("ToTime"))
                Command.Parameters.AddWithValue("@Date", reader("Date"))
                Command.Parameters.AddWithValue("@Name", reader("Name"))
                Command.Parameters.AddWithValue("@phone", reader("phone"))
                Command.Parameters.AddWithValue("@Comments", reader("Comments"))
                Command.Parameters.AddWithValue("@employee", reader("employee"))
                Command.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        ' Runs even when no appointments were read, which leaves the source table empty either
        ' way.
        reader.Close()
        deleteCmd.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        accessConn.Close()
        If sqliteConn IsNot Nothing Then sqliteConn.Close()
        End Try

        MsgBox("Table 8 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        Call Me.employeeACCDB()
    End Sub

    ''' <summary>
    ''' Copies staff records (33 columns) into RM.db3, clears the source and continues with
    ''' timeclockACCDB.
    ''' </summary>
    Private Sub employeeACCDB()
        Dim accessConn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteConn As SQLiteConnection
        Dim reader As OleDbDataReader
        Dim readerCmd As New OleDbCommand("SELECT * FROM Employee", accessConn)
        Dim deleteCmd As New OleDbCommand("DELETE FROM Employee", accessConn)

        accessConn.Open()
        Try
        reader = readerCmd.ExecuteReader()

        sqliteConn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteConn.Open()
        Dim tx As SQLiteTransaction = sqliteConn.BeginTransaction()
        While reader.Read() = True
            ' Each column appears three times: in the column list, in VALUES and in an
            ' AddWithValue call. Adding or renaming one means changing all three together.
            Using Command = New SQLiteCommand("INSERT INTO Employee (empnumber,empfn,empln,payrate,dednotes,deduction1,deduction2,deduction3,hourly,commision,EmpPass,pass1,pass2,pass3,pass4,pass5,pass6,pass7,pass8,pass9,pass10,pass11,pass12,Street,city,State,Zip,home,Cell,hire,birth,Email,Comments) VALUES (@empnumber, @empfn, @empln, @payrate, @dednotes, @deduction1, @deduction2, @deduction3, @hourly, @commision, @EmpPass, @pass1, @pass2, @pass3, @pass4, @pass5, @pass6, @pass7, @pass8, @pass9, @pass10, @pass11,@pass12, @Street, @city, @State, @Zip, @home, @Cell, @hire, @birth, @Email, @Comments)", sqliteConn)
                Command.Parameters.AddWithValue("@empnumber", reader("empnumber"))
                Command.Parameters.AddWithValue("@empfn", reader("empfn"))
                Command.Parameters.AddWithValue("@empln", reader("empln"))
                Command.Parameters.AddWithValue("@payrate", reader("payrate"))
                Command.Parameters.AddWithValue("@dednotes", reader("dednotes"))
                Command.Parameters.AddWithValue("@deduction1", reader("deduction1"))
                Command.Parameters.AddWithValue("@deduction2", reader("deduction2"))
                Command.Parameters.AddWithValue("@deduction3", reader("deduction3"))
                Command.Parameters.AddWithValue("@hourly", reader("hourly"))
                Command.Parameters.AddWithValue("@commision", reader("commision"))
                ' EmpPass and pass1 to pass12 are copied exactly as stored, with no conversion.
                Command.Parameters.AddWithValue("@EmpPass", reader("EmpPass"))
                Command.Parameters.AddWithValue("@pass1", reader("pass1"))
                Command.Parameters.AddWithValue("@pass2", reader("pass2"))
                Command.Parameters.AddWithValue("@pass3", reader("pass3"))
                Command.Parameters.AddWithValue("@pass4", reader("pass4"))
                Command.Parameters.AddWithValue("@pass5", reader("pass5"))
                Command.Parameters.AddWithValue("@pass6", reader("pass6"))
                Command.Parameters.AddWithValue("@pass7", reader("pass7"))
                Command.Parameters.AddWithValue("@pass8", reader("pass8"))
                Command.Parameters.AddWithValue("@pass9", reader("pass9"))
                Command.Parameters.AddWithValue("@pass10", reader("pass10"))
                Command.Parameters.AddWithValue("@pass11", reader("pass11"))
                Command.Parameters.AddWithValue("@pass12", reader("pass12"))
                Command.Parameters.AddWithValue("@Street", reader("Street"))
                Command.Parameters.AddWithValue("@city", reader("city"))
                Command.Parameters.AddWithValue("@State", reader("State"))
                Command.Parameters.AddWithValue("@Zip", reader("Zip"))
                Command.Parameters.AddWithValue("@home", reader("home"))
                Command.Parameters.AddWithValue("@Cell", reader("Cell"))
                Command.Parameters.AddWithValue("@hire", reader("hire"))
                Command.Parameters.AddWithValue("@birth", reader("birth"))
                Command.Parameters.AddWithValue("@Email", reader("Email"))
                Command.Parameters.AddWithValue("@Comments", reader("Comments"))
                Command.ExecuteNonQuery()
            End Using
            k = k + 1
        End While
        tx.Commit()
        ' After this table the label shows the total for all tables copied so far in the chain.
        Label11.Text = "Status: " & k & " records copied..."
        reader.Close()
        deleteCmd.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        accessConn.Close()
        If sqliteConn IsNot Nothing Then sqliteConn.Close()
        End Try

        MsgBox("Table 9 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Hands off to timeclockACCDB, the next table in the chain.
        Call Me.timeclockACCDB()
    End Sub
End Class
