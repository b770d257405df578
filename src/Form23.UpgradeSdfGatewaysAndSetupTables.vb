Partial Friend Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Step 15 of the chain. It reads every PCCharge row from rm.sdf, inserts each one into RM.db3
    ''' column by column, empties PCCharge in rm.sdf and then calls refundsSDF. The target table is
    ''' not cleared first, so copied rows are added to whatever RM.db3 already holds.
    ''' </summary>
    Private Sub PCChargeSDF()

        ' The source is the encrypted SQL Server Compact file in the executable's folder. The same
        ' string is rebuilt in every step rather than shared, so a change to the file name or
        ' options has to be repeated in each method.
        Dim sdfConnectionString As String = "Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False"
        Dim sdfConnection As New SqlServerCe.SqlCeConnection(sdfConnectionString)

        Dim sqlcommand As New SqlServerCe.SqlCeCommand("SELECT * FROM PCCharge", sdfConnection)
        ' The DELETE is only prepared here. It runs after the copy loop finishes, so an exception
        ' during any insert stops the method before the source rows are removed.
        Dim sqlcommand2 As New SqlServerCe.SqlCeCommand("DELETE FROM PCCharge", sdfConnection)
        sdfConnection.Open()
        ' ExecuteReader needs the connection opened on the line above. The reader then stays open
        ' for the whole copy loop and yields one row per Read call.
        Dim reader As SqlServerCe.SqlCeDataReader = sqlcommand.ExecuteReader()
        Try




        ' The target is RM.db3 in the same folder as the executable. It is opened once and shared
        ' by every insert of this step.
        Dim sqliteconnectionString As String = "Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321"
        Dim sqliteConnection As New SQLite.SQLiteConnection(sqliteconnectionString)
        sqliteConnection.Open()
        Try
        Dim tx As SQLite.SQLiteTransaction = sqliteConnection.BeginTransaction()

        ' Read returns False at once on an empty table, so zero rows is a valid case. The loop is
        ' skipped, k is unchanged, and the source table is still cleared and the step still
        ' reports success.
        Do While reader.Read = True
            ' A fresh command is built and disposed for each row. Values are bound as parameters,
            ' so text from the old rows never becomes part of the SQL itself. The brackets quote
            ' the password column name.
            Using cmd4 As New SQLite.SQLiteCommand("INSERT INTO PCCharge (UserID,[password],IPaddress,port,processor,MerchantNum,swipetimeout,usbdevice, activated)VALUES (@UserID, @password, @IPaddress, @port, @processor, @MerchantNum, @swipetimeout, @usbdevice, @activated)", sqliteConnection)

                ' reader(name) returns an Object. A NULL column arrives as DBNull.Value, which
                ' AddWithValue binds as SQL NULL, so empty settings carry over as nulls. Each
                ' value keeps the runtime type the source column gives it.
                cmd4.Parameters.AddWithValue("@UserID", reader("UserID"))
                cmd4.Parameters.AddWithValue("@password", reader("password"))
                cmd4.Parameters.AddWithValue("@IPaddress", reader("IPaddress"))
                cmd4.Parameters.AddWithValue("@port", reader("port"))
                cmd4.Parameters.AddWithValue("@processor", reader("processor"))
                cmd4.Parameters.AddWithValue("@MerchantNum", reader("MerchantNum"))
                cmd4.Parameters.AddWithValue("@swipetimeout", reader("swipetimeout"))
                cmd4.Parameters.AddWithValue("@usbdevice", reader("usbdevice"))
                cmd4.Parameters.AddWithValue("@activated", reader("activated"))

                cmd4.ExecuteNonQuery()
            End Using
            ' Incremented only after ExecuteNonQuery returns, so k counts inserts that completed
            ' rather than rows merely read.
            k = k + 1

        Loop
        tx.Commit()


        ' Shows the cumulative total across all steps so far, not the number of PCCharge rows
        ' alone.
        Label11.Text = "Status: " & k & " records copied..."
        ' Clears the old PCCharge table only after every row was inserted. From here on, those
        ' rows exist only in RM.db3.
        sqlcommand2.ExecuteNonQuery()
        Finally
            sqliteConnection.Close()
        End Try
        Finally
            reader.Close()
            sdfConnection.Close()
        End Try
        ' The modal box pauses the chain until the user dismisses it. The table numbers are fixed
        ' text in each step, so reordering or adding steps means editing these messages as well.
        MsgBox("Table 15 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' Each step calls the next one at its end, so the migration runs as one nested call chain.
        ' If any step throws, the later steps never run, while the earlier source tables have
        ' already been emptied.
        refundsSDF()


    End Sub
    ''' <summary>
    ''' Step 16 runs the same copy-then-clear pattern for Refunds, moving the Date, Amount and
    ''' invoiceid values, then calls XCHARGESDF. As in PCChargeSDF, the Refunds table in RM.db3 is
    ''' not emptied beforehand, so rows are appended.
    ''' </summary>
    Private Sub refundsSDF()
        Dim sdfConnectionString As String = "Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False"
        Dim sdfConnection As New SqlServerCe.SqlCeConnection(sdfConnectionString)

        Dim sqlcommand As New SqlServerCe.SqlCeCommand("SELECT * FROM Refunds", sdfConnection)
        Dim sqlcommand2 As New SqlServerCe.SqlCeCommand("DELETE FROM Refunds", sdfConnection)
        sdfConnection.Open()
        Dim reader As SqlServerCe.SqlCeDataReader = sqlcommand.ExecuteReader()
        Try




        Dim sqliteconnectionString As String = "Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321"
        Dim sqliteConnection As New SQLite.SQLiteConnection(sqliteconnectionString)
        sqliteConnection.Open()
        Try
        Dim tx As SQLite.SQLiteTransaction = sqliteConnection.BeginTransaction()

        Do While reader.Read = True
            ' Date is bracketed as a column name. Each value is passed through with the type
            ' rm.sdf returns for it, so dates and amounts are bound with their source types rather
            ' than as text.
            Using cmd4 As New SQLite.SQLiteCommand("INSERT INTO Refunds ([Date],Amount,invoiceid) VALUES (@Date, @Amount, @invoiceid)", sqliteConnection)
                cmd4.Parameters.AddWithValue("@Date", reader("Date"))
                cmd4.Parameters.AddWithValue("@Amount", reader("Amount"))
                cmd4.Parameters.AddWithValue("@invoiceid", reader("invoiceid"))

                cmd4.ExecuteNonQuery()
            End Using
            ' Keeps adding to the same total that PCChargeSDF started, so the label keeps growing
            ' across tables.
            k = k + 1

        Loop
        tx.Commit()


        Label11.Text = "Status: " & k & " records copied..."
        sqlcommand2.ExecuteNonQuery()
        Finally
            sqliteConnection.Close()
        End Try
        Finally
            reader.Close()
            sdfConnection.Close()
        End Try
        MsgBox("Table 16 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' Control reaches XCHARGESDF only after the Refunds source rows are deleted and the dialog
        ' is closed.
        XCHARGESDF()


    End Sub
    ''' <summary>
    ''' Step 17 copies the XCHARGE rows (UserID, password, MerchantID, xcpath), clears them from
    ''' rm.sdf and calls setup2SDF. Like the two steps before it, it appends to RM.db3 without
    ''' emptying it first.
    ''' </summary>
    Private Sub XCHARGESDF()
        Dim sdfConnectionString As String = "Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False"
        Dim sdfConnection As New SqlServerCe.SqlCeConnection(sdfConnectionString)

        Dim sqlcommand As New SqlServerCe.SqlCeCommand("SELECT * FROM XCHARGE", sdfConnection)
        Dim sqlcommand2 As New SqlServerCe.SqlCeCommand("DELETE FROM XCHARGE", sdfConnection)
        sdfConnection.Open()
        Dim reader As SqlServerCe.SqlCeDataReader = sqlcommand.ExecuteReader()
        Try




        Dim sqliteconnectionString As String = "Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321"
        Dim sqliteConnection As New SQLite.SQLiteConnection(sqliteconnectionString)
        sqliteConnection.Open()
        Try
        Dim tx As SQLite.SQLiteTransaction = sqliteConnection.BeginTransaction()

        Do While reader.Read = True
            ' Only these four columns are written. SELECT * reads every source column, but any
            ' column not bound below is dropped from the copy.
            Using cmd4 As New SQLite.SQLiteCommand("INSERT INTO XCHARGE (UserID,[password],MerchantID,xcpath) VALUES (@UserID, @password, @MerchantID, @xcpath)", sqliteConnection)
                cmd4.Parameters.AddWithValue("@UserID", reader("UserID"))
                cmd4.Parameters.AddWithValue("@password", reader("password"))
                cmd4.Parameters.AddWithValue("@MerchantID", reader("MerchantID"))
                cmd4.Parameters.AddWithValue("@xcpath", reader("xcpath"))


                cmd4.ExecuteNonQuery()
            End Using
            k = k + 1

        Loop
        tx.Commit()


        Label11.Text = "Status: " & k & " records copied..."
        sqlcommand2.ExecuteNonQuery()
        Finally
            sqliteConnection.Close()
        End Try
        Finally
            reader.Close()
            sdfConnection.Close()
        End Try
        MsgBox("Table 17 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' setup2SDF begins the run of setup-table steps that empty the target table before
        ' copying.
        setup2SDF()

    End Sub
    ''' <summary>
    ''' Step 18 copies setup2, whose rows hold a menu, a page, seventeen bp values and seventeen
    ''' Button values. It then clears setup2 in rm.sdf and calls setup3SDF.
    ''' </summary>
    Private Sub setup2SDF()
        Dim sdfConnectionString As String = "Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False"
        Dim sdfConnection As New SqlServerCe.SqlCeConnection(sdfConnectionString)

        Dim sqlcommand As New SqlServerCe.SqlCeCommand("SELECT * FROM setup2", sdfConnection)
        Dim sqlcommand2 As New SqlServerCe.SqlCeCommand("DELETE FROM setup2", sdfConnection)
        sdfConnection.Open()
        Dim reader As SqlServerCe.SqlCeDataReader = sqlcommand.ExecuteReader()
        Try




        Dim sqliteconnectionString As String = "Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321"
        Dim sqliteConnection As New SQLite.SQLiteConnection(sqliteconnectionString)
        sqliteConnection.Open()
        Try


        ' Unlike the first three steps, the setup tables in RM.db3 are emptied before copying, so
        ' afterwards they hold exactly the rows read from rm.sdf. With an empty source, the target
        ' ends up empty.
        Dim command As New SQLite.SQLiteCommand("DELETE FROM setup2", sqliteConnection)
        command.ExecuteNonQuery()

        Do While reader.Read = True
            ' The column list and the VALUES list must stay the same length and order (36 entries
            ' each). Every @name in VALUES needs a matching AddWithValue below, or the insert
            ' fails for lack of a parameter value.
            Using cmd4 As New SQLite.SQLiteCommand("INSERT INTO setup2 (menu,page,bp1,bp2,bp3,bp4,bp5,bp6,bp7,bp8,bp9,bp10,bp11,bp12,bp13,bp14,bp15,bp16,bp17,Button1,Button2,Button3,Button4,Button5,Button6,Button7, Button8,Button9,Button10,Button11,Button12,Button13,Button14,Button15,Button16,Button17) VALUES (@menu,@page,@bp1,@bp2,@bp3,@bp4,@bp5,@bp6,@bp7,@bp8,@bp9,@bp10,@bp11,@bp12,@bp13,@bp14,@bp15,@bp16,@bp17,@Button1,@Button2,@Button3,@Button4,@Button5,@Button6,@Button7,@Button8,@Button9,@Button10,@Button11,@Button12,@Button13,@Button14,@Button15,@Button16,@Button17)", sqliteConnection)
                cmd4.Parameters.AddWithValue("@menu", reader("menu"))
                cmd4.Parameters.AddWithValue("@page", reader("page"))
                cmd4.Parameters.AddWithValue("@bp1", reader("bp1"))
                cmd4.Parameters.AddWithValue("@bp2", reader("bp2"))
                cmd4.Parameters.AddWithValue("@bp3", reader("bp3"))
                cmd4.Parameters.AddWithValue("@bp4", reader("bp4"))
                cmd4.Parameters.AddWithValue("@bp5", reader("bp5"))
                cmd4.Parameters.AddWithValue("@bp6", reader("bp6"))
                cmd4.Parameters.AddWithValue("@bp7", reader("bp7"))
                cmd4.Parameters.AddWithValue("@bp8", reader("bp8"))
                cmd4.Parameters.AddWithValue("@bp9", reader("bp9"))
                cmd4.Parameters.AddWithValue("@bp10", reader("bp10"))
                cmd4.Parameters.AddWithValue("@bp11", reader("bp11"))
                cmd4.Parameters.AddWithValue("@bp12", reader("bp12"))
                cmd4.Parameters.AddWithValue("@bp13", reader("bp13"))
                cmd4.Parameters.AddWithValue("@bp14", reader("bp14"))
                cmd4.Parameters.AddWithValue("@bp15", reader("bp15"))
                cmd4.Parameters.AddWithValue("@bp16", reader("bp16"))
                cmd4.Parameters.AddWithValue("@bp17", reader("bp17"))
                cmd4.Parameters.AddWithValue("@Button1", reader("Button1"))
                cmd4.Parameters.AddWithValue("@Button2", reader("Button2"))
                cmd4.Parameters.AddWithValue("@Button3", reader("Button3"))
                cmd4.Parameters.AddWithValue("@Button4", reader("Button4"))
                cmd4.Parameters.AddWithValue("@Button5", reader("Button5"))
                cmd4.Parameters.AddWithValue("@Button6", reader("Button6"))
                cmd4.Parameters.AddWithValue("@Button7", reader("Button7"))
                cmd4.Parameters.AddWithValue("@Button8", reader("Button8"))
                cmd4.Parameters.AddWithValue("@Button9", reader("Button9"))
                cmd4.Parameters.AddWithValue("@Button10", reader("Button10"))
                cmd4.Parameters.AddWithValue("@Button11", reader("Button11"))
                cmd4.Parameters.AddWithValue("@Button12", reader("Button12"))
                cmd4.Parameters.AddWithValue("@Button13", reader("Button13"))
                cmd4.Parameters.AddWithValue("@Button14", reader("Button14"))
                cmd4.Parameters.AddWithValue("@Button15", reader("Button15"))
                cmd4.Parameters.AddWithValue("@Button16", reader("Button16"))
                cmd4.Parameters.AddWithValue("@Button17", reader("Button17"))

                cmd4.ExecuteNonQuery()
            End Using
            ' Counted per inserted row, so a setup2 with 3 rows adds 3 to the total carried over
            ' from XCHARGESDF.
            k = k + 1

        Loop


        Label11.Text = "Status: " & k & " records copied..."
        ' The source is cleared last and the target first. So if this step is run again after a
        ' successful run, it finds no rows in rm.sdf and leaves setup2 in RM.db3 empty too.
        sqlcommand2.ExecuteNonQuery()
        Finally
            sqliteConnection.Close()
        End Try
        Finally
            reader.Close()
            sdfConnection.Close()
        End Try
        MsgBox("Table 18 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")


        setup3SDF()
    End Sub
    ''' <summary>
    ''' Step 19 uses the same clear-target, copy, clear-source pattern for setup3, which holds a
    ''' menu, a page and bp1 through bp16. It then calls setup4SDF.
    ''' </summary>
    Private Sub setup3SDF()
        Dim sdfConnectionString As String = "Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False"
        Dim sdfConnection As New SqlServerCe.SqlCeConnection(sdfConnectionString)

        Dim sqlcommand As New SqlServerCe.SqlCeCommand("SELECT * FROM setup3", sdfConnection)
        Dim sqlcommand2 As New SqlServerCe.SqlCeCommand("DELETE FROM setup3", sdfConnection)
        sdfConnection.Open()
        Dim reader As SqlServerCe.SqlCeDataReader = sqlcommand.ExecuteReader()
        Try




        Dim sqliteconnectionString As String = "Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321"
        Dim sqliteConnection As New SQLite.SQLiteConnection(sqliteconnectionString)
        sqliteConnection.Open()
        Try


        ' Wipes setup3 in RM.db3 before the loop, so only the rows read from rm.sdf remain
        ' afterwards.
        Dim command As New SQLite.SQLiteCommand("DELETE FROM setup3", sqliteConnection)
        command.ExecuteNonQuery()

        Do While reader.Read = True
            ' 18 columns and 18 parameters. Each @name is bound below from the source column of
            ' the same name, so adding a column means changing all three places together.
            Using cmd4 As New SQLite.SQLiteCommand("INSERT INTO setup3 (menu,page,bp1,bp2,bp3,bp4,bp5,bp6,bp7,bp8,bp9,bp10,bp11,bp12,bp13,bp14,bp15,bp16) VALUES (@menu, @page, @bp1, @bp2, @bp3, @bp4, @bp5, @bp6, @bp7, @bp8, @bp9, @bp10, @bp11, @bp12, @bp13, @bp14, @bp15, @bp16)", sqliteConnection)


                cmd4.Parameters.AddWithValue("@menu", reader("menu"))
                cmd4.Parameters.AddWithValue("@page", reader("page"))
                cmd4.Parameters.AddWithValue("@bp1", reader("bp1"))
                cmd4.Parameters.AddWithValue("@bp2", reader("bp2"))
                cmd4.Parameters.AddWithValue("@bp3", reader("bp3"))
                cmd4.Parameters.AddWithValue("@bp4", reader("bp4"))
                cmd4.Parameters.AddWithValue("@bp5", reader("bp5"))
                cmd4.Parameters.AddWithValue("@bp6", reader("bp6"))
                cmd4.Parameters.AddWithValue("@bp7", reader("bp7"))
                cmd4.Parameters.AddWithValue("@bp8", reader("bp8"))
                cmd4.Parameters.AddWithValue("@bp9", reader("bp9"))
                cmd4.Parameters.AddWithValue("@bp10", reader("bp10"))
                cmd4.Parameters.AddWithValue("@bp11", reader("bp11"))
                cmd4.Parameters.AddWithValue("@bp12", reader("bp12"))
                cmd4.Parameters.AddWithValue("@bp13", reader("bp13"))
                cmd4.Parameters.AddWithValue("@bp14", reader("bp14"))
                cmd4.Parameters.AddWithValue("@bp15", reader("bp15"))
                cmd4.Parameters.AddWithValue("@bp16", reader("bp16"))


                cmd4.ExecuteNonQuery()
            End Using
            k = k + 1

        Loop


        Label11.Text = "Status: " & k & " records copied..."
        ' Runs while the reader is still open and before the connections close. The order of these
        ' closing steps is the same in every method of the chain.
        sqlcommand2.ExecuteNonQuery()
        Finally
            sqliteConnection.Close()
        End Try
        Finally
            reader.Close()
            sdfConnection.Close()
        End Try
        MsgBox("Table 19 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        setup4SDF()
    End Sub
    ''' <summary>
    ''' Step 20 copies setup4 (menu, page, Button1 through Button24), clears setup4 in rm.sdf and
    ''' calls setup5SDF.
    ''' </summary>
    Private Sub setup4SDF()
        Dim sdfConnectionString As String = "Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False"
        Dim sdfConnection As New SqlServerCe.SqlCeConnection(sdfConnectionString)

        Dim sqlcommand As New SqlServerCe.SqlCeCommand("SELECT * FROM setup4", sdfConnection)
        Dim sqlcommand2 As New SqlServerCe.SqlCeCommand("DELETE FROM setup4", sdfConnection)
        sdfConnection.Open()
        Dim reader As SqlServerCe.SqlCeDataReader = sqlcommand.ExecuteReader()
        Try




        Dim sqliteconnectionString As String = "Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321"
        Dim sqliteConnection As New SQLite.SQLiteConnection(sqliteconnectionString)
        sqliteConnection.Open()
        Try


        ' Same reasoning as in the other setup steps: the target is emptied so that the copy
        ' replaces rather than adds to what RM.db3 held.
        Dim command As New SQLite.SQLiteCommand("DELETE FROM setup4", sqliteConnection)
        command.ExecuteNonQuery()

        Do While reader.Read = True
            ' 26 values per row. Adding a button column means extending the column list, the
            ' VALUES list and the bindings below together.
            Using cmd4 As New SQLite.SQLiteCommand("INSERT INTO setup4 (menu,page,Button1,Button2,Button3,Button4,Button5,Button6,Button7,Button8,Button9,Button10,Button11,Button12,Button13,Button14,Button15,Button16,Button17,Button18,Button19,Button20,Button21,Button22,Button23,Button24) VALUES (@menu, @page, @Button1, @Button2, @Button3, @Button4, @Button5, @Button6, @Button7, @Button8, @Button9, @Button10, @Button11, @Button12, @Button13, @Button14, @Button15, @Button16, @Button17, @Button18, @Button19, @Button20, @Button21, @Button22, @Button23, @Button24)", sqliteConnection)


                cmd4.Parameters.AddWithValue("@menu", reader("menu"))
                cmd4.Parameters.AddWithValue("@page", reader("page"))
                cmd4.Parameters.AddWithValue("@Button1", reader("Button1"))
                cmd4.Parameters.AddWithValue("@Button2", reader("Button2"))
                cmd4.Parameters.AddWithValue("@Button3", reader("Button3"))
                cmd4.Parameters.AddWithValue("@Button4", reader("Button4"))
                cmd4.Parameters.AddWithValue("@Button5", reader("Button5"))
                cmd4.Parameters.AddWithValue("@Button6", reader("Button6"))
                cmd4.Parameters.AddWithValue("@Button7", reader("Button7"))
                cmd4.Parameters.AddWithValue("@Button8", reader("Button8"))
                cmd4.Parameters.AddWithValue("@Button9", reader("Button9"))
                cmd4.Parameters.AddWithValue("@Button10", reader("Button10"))
                cmd4.Parameters.AddWithValue("@Button11", reader("Button11"))
                cmd4.Parameters.AddWithValue("@Button12", reader("Button12"))
                cmd4.Parameters.AddWithValue("@Button13", reader("Button13"))
                cmd4.Parameters.AddWithValue("@Button14", reader("Button14"))
                cmd4.Parameters.AddWithValue("@Button15", reader("Button15"))
                cmd4.Parameters.AddWithValue("@Button16", reader("Button16"))
                cmd4.Parameters.AddWithValue("@Button17", reader("Button17"))
                cmd4.Parameters.AddWithValue("@Button18", reader("Button18"))
                cmd4.Parameters.AddWithValue("@Button19", reader("Button19"))
                cmd4.Parameters.AddWithValue("@Button20", reader("Button20"))
                cmd4.Parameters.AddWithValue("@Button21", reader("Button21"))
                cmd4.Parameters.AddWithValue("@Button22", reader("Button22"))
                cmd4.Parameters.AddWithValue("@Button23", reader("Button23"))
                cmd4.Parameters.AddWithValue("@Button24", reader("Button24"))


                cmd4.ExecuteNonQuery()
            End Using
            k = k + 1

        Loop


        Label11.Text = "Status: " & k & " records copied..."
        sqlcommand2.ExecuteNonQuery()
        Finally
            sqliteConnection.Close()
        End Try
        Finally
            reader.Close()
            sdfConnection.Close()
        End Try
        ' Shown only after the source delete has run, so by the time the user sees this message,
        ' setup4 is already gone from rm.sdf.
        MsgBox("Table 20 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        setup5SDF()


    End Sub
    ''' <summary>
    ''' Step 21 copies setup5, which carries only a menu, a page and the bp17 through bp24 values.
    ''' It clears setup5 in rm.sdf and then hands control to setup6SDF.
    ''' </summary>
    Private Sub setup5SDF()
        Dim sdfConnectionString As String = "Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False"
        Dim sdfConnection As New SqlServerCe.SqlCeConnection(sdfConnectionString)

        Dim sqlcommand As New SqlServerCe.SqlCeCommand("SELECT * FROM setup5", sdfConnection)
        Dim sqlcommand2 As New SqlServerCe.SqlCeCommand("DELETE FROM setup5", sdfConnection)
        sdfConnection.Open()
        Dim reader As SqlServerCe.SqlCeDataReader = sqlcommand.ExecuteReader()
        Try




        Dim sqliteconnectionString As String = "Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321"
        Dim sqliteConnection As New SQLite.SQLiteConnection(sqliteconnectionString)
        sqliteConnection.Open()
        Try


        ' Empties setup5 in RM.db3 so the loop below rebuilds it entirely from the source rows.
        Dim command As New SQLite.SQLiteCommand("DELETE FROM setup5", sqliteConnection)
        command.ExecuteNonQuery()

        Do While reader.Read = True
            Using cmd4 As New SQLite.SQLiteCommand("INSERT INTO setup5 (menu,page,Bp17,Bp18,Bp19,Bp20,Bp21,Bp22,Bp23,Bp24) VALUES (@menu, @page, @Bp17, @Bp18, @Bp19, @Bp20, @Bp21, @Bp22, @Bp23, @Bp24)", sqliteConnection)

                cmd4.Parameters.AddWithValue("@menu", reader("menu"))
                cmd4.Parameters.AddWithValue("@page", reader("page"))
                cmd4.Parameters.AddWithValue("@Bp17", reader("bp17"))
                cmd4.Parameters.AddWithValue("@Bp18", reader("bp18"))
                cmd4.Parameters.AddWithValue("@Bp19", reader("bp19"))
                cmd4.Parameters.AddWithValue("@Bp20", reader("bp20"))
                cmd4.Parameters.AddWithValue("@Bp21", reader("bp21"))
                cmd4.Parameters.AddWithValue("@Bp22", reader("bp22"))
                cmd4.Parameters.AddWithValue("@Bp23", reader("bp23"))
                cmd4.Parameters.AddWithValue("@Bp24", reader("bp24"))

                cmd4.ExecuteNonQuery()
            End Using
            ' After this line, k holds every row inserted by all steps so far, across all tables.
            k = k + 1

        Loop


        ' The label still shows the cumulative count, so the number cannot be compared with
        ' setup5's own row count.
        Label11.Text = "Status: " & k & " records copied..."
        sqlcommand2.ExecuteNonQuery()
        Finally
            sqliteConnection.Close()
        End Try
        Finally
            reader.Close()
            sdfConnection.Close()
        End Try
        MsgBox("Table 21 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' The chain continues past this step. Any exception from here on propagates back up
        ' through every earlier step's call, because none of them catches it.
        setup6SDF()
    End Sub

End Class
