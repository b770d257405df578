Imports System.Data.SqlServerCe
Imports System.Data.SQLite

Partial Friend Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every row of setup6 from the SQL Server Compact file rm.sdf into the SQLite file
    ''' RM.db3, then empties the source table and hands over to waitlistSDF. Every method in this
    ''' chain works the same way: it opens its own two connections, reads with one SqlCeDataReader,
    ''' inserts row by row, and ends by calling the next table's method. The tables are therefore
    ''' processed in a fixed order, and this method returns only once every later call has returned.
    ''' </summary>
    Private Sub setup6SDF()
        ' The sdf file is looked for next to the running executable. With Persist Security
        ' Info=False, the password is not kept in the connection's ConnectionString once the
        ' connection is open.
        Dim SCEcn As New SqlCeConnection("Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;" & _
                                         "Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLcn As SQLiteConnection
        Dim command As SqlCeCommand
        Dim reader As SqlCeDataReader
        Dim command3 As SqlCeCommand
        Dim command2 As SQLiteCommand

        ' Both commands are built on the same SqlCe connection. The DELETE is prepared now but run
        ' only after the copy loop.
        command = New SqlCeCommand("SELECT * FROM setup6", SCEcn)
        command3 = New SqlCeCommand("DELETE FROM setup6", SCEcn)
        SCEcn.Open()
        Try
        ' The reader streams rows one at a time while the loop below writes them, so the SqlCe
        ' connection has to stay open until the loop ends.
        reader = command.ExecuteReader()


        ' The target database also lives beside the executable. This one open SQLite connection
        ' serves both the clearing DELETE and every INSERT.
        SQLcn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLcn.Open()
        ' Emptying the target first means a repeated run replaces setup6 in RM.db3 instead of
        ' adding a second copy of each row.
        command2 = New SQLiteCommand("DELETE FROM setup6", SQLcn)
        command2.ExecuteNonQuery()

        ' No explicit transaction is opened, so SQLite commits each INSERT on its own. If one
        ' fails partway, the rows inserted before it stay in RM.db3, and the exception leaves the
        ' method before the source table is cleared.
        While reader.Read()

            ' A new command with fresh parameters is built for each row and disposed by Using at
            ' the end of the iteration. Each @name in VALUES must match a parameter added below,
            ' and each reader name must be a column of the source table.
            Using cmd As New SQLiteCommand("INSERT INTO setup6 (DateFormat,PostTaxInsertion,ReceiptFontName,ReceiptFontSize,ReceiptLogo,ReceiptBarcode,ReceiptCustomerName,ReceiptCustomerAddress,ReceiptCustomerPhone) VALUES (@DateFormat, @PostTaxInsertion, @ReceiptFontName, @ReceiptFontSize, @ReceiptLogo, @ReceiptBarcode, @ReceiptCustomerName, @ReceiptCustomerAddress, @ReceiptCustomerPhone)", SQLcn)
                ' reader(...) returns the column value as Object, and AddWithValue picks the
                ' parameter type from that value. A DBNull in the source is passed through and
                ' stored as NULL.
                cmd.Parameters.AddWithValue("@DateFormat", reader("DateFormat"))
                cmd.Parameters.AddWithValue("@PostTaxInsertion", reader("PostTaxInsertion"))
                cmd.Parameters.AddWithValue("@ReceiptFontName", reader("ReceiptFontName"))
                cmd.Parameters.AddWithValue("@ReceiptFontSize", reader("ReceiptFontSize"))
                cmd.Parameters.AddWithValue("@ReceiptLogo", reader("ReceiptLogo"))
                cmd.Parameters.AddWithValue("@ReceiptBarcode", reader("ReceiptBarcode"))
                cmd.Parameters.AddWithValue("@ReceiptCustomerName", reader("ReceiptCustomerName"))
                cmd.Parameters.AddWithValue("@ReceiptCustomerAddress", reader("ReceiptCustomerAddress"))
                cmd.Parameters.AddWithValue("@ReceiptCustomerPhone", reader("ReceiptCustomerPhone"))

                cmd.ExecuteNonQuery()
            End Using
            ' Counted only after ExecuteNonQuery has returned, so k holds rows actually inserted.
            k += 1

        End While
        ' Set once per table after its loop, not per row.
        Label11.Text = "Status: " & k & " records copied..."
        ' Runs only after every row was copied, so the old table keeps its data if the loop threw.
        command3.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        SCEcn.Close()
        If SQLcn IsNot Nothing Then SQLcn.Close()
        End Try

        ' MsgBox is modal, so the next table is not started until the user dismisses this box. The
        ' "22 of 36" text is fixed in the string and is not computed from the chain.
        MsgBox("Table 22 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Called while this method is still on the stack, after both of its connections were
        ' closed.
        waitlistSDF()

    End Sub
    ''' <summary>
    ''' Copies waitlist rows the same way as setup6SDF and then calls floorSDF. Unlike setup6SDF, it
    ''' does not empty the waitlist table in RM.db3 first, so rows already there remain and the
    ''' copied rows are added to them.
    ''' </summary>
    Private Sub waitlistSDF()

        Dim SCEcn As New SqlCeConnection("Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;" & _
                                         "Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLcn As SQLiteConnection
        Dim command As SqlCeCommand
        Dim reader As SqlCeDataReader
        Dim command3 As SqlCeCommand

        command = New SqlCeCommand("SELECT * FROM waitlist", SCEcn)
        command3 = New SqlCeCommand("DELETE FROM waitlist", SCEcn)
        SCEcn.Open()
        Try
        reader = command.ExecuteReader()


        SQLcn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLcn.Open()
        Dim tx As SQLiteTransaction = SQLcn.BeginTransaction()

        ' Each row read here becomes one INSERT. An empty source table skips the loop and leaves k
        ' unchanged, but the DELETE, the status text and the message below still run.
        While reader.Read()

            ' Date1 and Time1 are passed on as whatever types the SqlCe reader returns for them;
            ' no conversion happens here.
            Using cmd As New SQLiteCommand("INSERT INTO waitlist (Date1,Time1,Name,Comments) VALUES (@Date1, @Time1, @Name, @Comments)", SQLcn)
                cmd.Parameters.AddWithValue("@Date1", reader("Date1"))
                cmd.Parameters.AddWithValue("@Time1", reader("Time1"))

                cmd.Parameters.AddWithValue("@Name", reader("Name"))
                cmd.Parameters.AddWithValue("@Comments", reader("Comments"))

                cmd.ExecuteNonQuery()
            End Using
            k += 1

        End While
        tx.Commit()
        ' The count now includes the waitlist rows on top of those from every earlier table.
        Label11.Text = "Status: " & k & " records copied..."
        command3.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        SCEcn.Close()
        If SQLcn IsNot Nothing Then SQLcn.Close()
        End Try

        MsgBox("Table 23 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Hands over to the floor table, shown as table 24 in the message sequence.
        floorSDF()
    End Sub
    ''' <summary>
    ''' Copies the floor table: it clears floor in RM.db3, inserts each source row with its 54 t
    ''' columns and 13 b columns, clears the source, then calls modifierbuttonsSDF.
    ''' </summary>
    Private Sub floorSDF()

        Dim SCEcn As New SqlCeConnection("Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;" & _
                                         "Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLcn As SQLiteConnection
        Dim command As SqlCeCommand
        Dim reader As SqlCeDataReader
        Dim command3 As SqlCeCommand
        Dim command2 As SQLiteCommand

        command = New SqlCeCommand("SELECT * FROM floor", SCEcn)
        command3 = New SqlCeCommand("DELETE FROM floor", SCEcn)
        SCEcn.Open()
        Try
        reader = command.ExecuteReader()


        SQLcn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLcn.Open()
        ' As in setup6SDF, the target is emptied before copying, so afterwards it holds only rows
        ' from rm.sdf.
        command2 = New SQLiteCommand("DELETE FROM floor", SQLcn)
        command2.ExecuteNonQuery()

        While reader.Read()

            ' The 67 columns, 67 placeholders and 67 AddWithValue calls have to stay in step. A
            ' source column missing from this list is not copied, and that column is left at its
            ' default in RM.db3 even if the source had a value.
            Using cmd As New SQLiteCommand("INSERT INTO floor (t1,t2,t3,t4,t5,t6,t7,t8,t9,t10,t11,t12,t13,t14,t15,t16,t17,t18,t19,t20,t21,t22,t23,t24,t25,t26,t27,t28,t29,t30,t31,t32,t33,t34,t35,t36,t37,t38,t39,t40,t41,t42,t43,t44,t45,t46,t47,t48,t49,t50,t51,t52,t53,t54,b1,b2,b3,b4,b5,b6,b7,b8,b9,b10,b11,b12,b13) VALUES (@t1, @t2, @t3, @t4, @t5, @t6, @t7, @t8, @t9, @t10, @t11, @t12, @t13, @t14, @t15, @t16, @t17, @t18, @t19, @t20, @t21, @t22, @t23, @t24, @t25, @t26, @t27, @t28, @t29, @t30, @t31, @t32, @t33, @t34, @t35, @t36, @t37, @t38, @t39, @t40, @t41, @t42, @t43, @t44, @t45, @t46, @t47, @t48, @t49, @t50, @t51, @t52, @t53, @t54, @b1, @b2, @b3, @b4, @b5, @b6, @b7, @b8, @b9, @b10, @b11, @b12, @b13)", SQLcn)
                cmd.Parameters.AddWithValue("@t1", reader("t1"))
                cmd.Parameters.AddWithValue("@t2", reader("t2"))
                cmd.Parameters.AddWithValue("@t3", reader("t3"))
                cmd.Parameters.AddWithValue("@t4", reader("t4"))
                cmd.Parameters.AddWithValue("@t5", reader("t5"))
                cmd.Parameters.AddWithValue("@t6", reader("t6"))
                cmd.Parameters.AddWithValue("@t7", reader("t7"))
                cmd.Parameters.AddWithValue("@t8", reader("t8"))
                cmd.Parameters.AddWithValue("@t9", reader("t9"))
                cmd.Parameters.AddWithValue("@t10", reader("t10"))
                cmd.Parameters.AddWithValue("@t11", reader("t11"))
                cmd.Parameters.AddWithValue("@t12", reader("t12"))
                cmd.Parameters.AddWithValue("@t13", reader("t13"))
                cmd.Parameters.AddWithValue("@t14", reader("t14"))
                cmd.Parameters.AddWithValue("@t15", reader("t15"))
                cmd.Parameters.AddWithValue("@t16", reader("t16"))
                cmd.Parameters.AddWithValue("@t17", reader("t17"))
                cmd.Parameters.AddWithValue("@t18", reader("t18"))
                cmd.Parameters.AddWithValue("@t19", reader("t19"))
                cmd.Parameters.AddWithValue("@t20", reader("t20"))
                cmd.Parameters.AddWithValue("@t21", reader("t21"))
                cmd.Parameters.AddWithValue("@t22", reader("t22"))
                cmd.Parameters.AddWithValue("@t23", reader("t23"))
                cmd.Parameters.AddWithValue("@t24", reader("t24"))
                cmd.Parameters.AddWithValue("@t25", reader("t25"))
                cmd.Parameters.AddWithValue("@t26", reader("t26"))
                cmd.Parameters.AddWithValue("@t27", reader("t27"))
                cmd.Parameters.AddWithValue("@t28", reader("t28"))
                cmd.Parameters.AddWithValue("@t29", reader("t29"))
                cmd.Parameters.AddWithValue("@t30", reader("t30"))
                cmd.Parameters.AddWithValue("@t31", reader("t31"))
                cmd.Parameters.AddWithValue("@t32", reader("t32"))
                cmd.Parameters.AddWithValue("@t33", reader("t33"))
                cmd.Parameters.AddWithValue("@t34", reader("t34"))
                cmd.Parameters.AddWithValue("@t35", reader("t35"))
                cmd.Parameters.AddWithValue("@t36", reader("t36"))
                cmd.Parameters.AddWithValue("@t37", reader("t37"))
                cmd.Parameters.AddWithValue("@t38", reader("t38"))
                cmd.Parameters.AddWithValue("@t39", reader("t39"))
                cmd.Parameters.AddWithValue("@t40", reader("t40"))
                cmd.Parameters.AddWithValue("@t41", reader("t41"))
                cmd.Parameters.AddWithValue("@t42", reader("t42"))
                cmd.Parameters.AddWithValue("@t43", reader("t43"))
                cmd.Parameters.AddWithValue("@t44", reader("t44"))
                cmd.Parameters.AddWithValue("@t45", reader("t45"))
                cmd.Parameters.AddWithValue("@t46", reader("t46"))
                cmd.Parameters.AddWithValue("@t47", reader("t47"))
                cmd.Parameters.AddWithValue("@t48", reader("t48"))
                cmd.Parameters.AddWithValue("@t49", reader("t49"))
                cmd.Parameters.AddWithValue("@t50", reader("t50"))
                cmd.Parameters.AddWithValue("@t51", reader("t51"))
                cmd.Parameters.AddWithValue("@t52", reader("t52"))
                cmd.Parameters.AddWithValue("@t53", reader("t53"))
                cmd.Parameters.AddWithValue("@t54", reader("t54"))
                ' Parameters are matched to placeholders by name, so their order here does not
                ' affect which column a value lands in.
                cmd.Parameters.AddWithValue("@b1", reader("b1"))
                cmd.Parameters.AddWithValue("@b2", reader("b2"))
                cmd.Parameters.AddWithValue("@b3", reader("b3"))
                cmd.Parameters.AddWithValue("@b4", reader("b4"))
                cmd.Parameters.AddWithValue("@b5", reader("b5"))
                cmd.Parameters.AddWithValue("@b6", reader("b6"))
                cmd.Parameters.AddWithValue("@b7", reader("b7"))
                cmd.Parameters.AddWithValue("@b8", reader("b8"))
                cmd.Parameters.AddWithValue("@b9", reader("b9"))
                cmd.Parameters.AddWithValue("@b10", reader("b10"))
                cmd.Parameters.AddWithValue("@b11", reader("b11"))
                cmd.Parameters.AddWithValue("@b12", reader("b12"))
                cmd.Parameters.AddWithValue("@b13", reader("b13"))

                cmd.ExecuteNonQuery()
            End Using
            k += 1

        End While
        Label11.Text = "Status: " & k & " records copied..."
        ' The source floor rows are deleted only after every insert above has succeeded.
        command3.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        SCEcn.Close()
        If SQLcn IsNot Nothing Then SQLcn.Close()
        End Try

        MsgBox("Table 24 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        modifierbuttonsSDF()
    End Sub
    ''' <summary>
    ''' Copies modifierbuttons, ten button columns per row, into RM.db3 without clearing the target
    ''' first. It then clears the source and calls modifiersSDF.
    ''' </summary>
    Private Sub modifierbuttonsSDF()

        Dim SCEcn As New SqlCeConnection("Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;" & _
                                         "Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLcn As SQLiteConnection
        Dim command As SqlCeCommand
        Dim reader As SqlCeDataReader
        Dim command3 As SqlCeCommand

        command = New SqlCeCommand("SELECT * FROM modifierbuttons", SCEcn)
        command3 = New SqlCeCommand("DELETE FROM modifierbuttons", SCEcn)
        SCEcn.Open()
        Try
        reader = command.ExecuteReader()


        SQLcn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLcn.Open()
        Dim tx As SQLiteTransaction = SQLcn.BeginTransaction()

        While reader.Read()

            Using cmd As New SQLiteCommand("INSERT INTO modifierbuttons (Button1,Button2,Button3,Button4,Button5,Button6,Button7,Button8,Button9,Button10) VALUES (@Button1, @Button2, @Button3, @Button4, @Button5, @Button6, @Button7, @Button8, @Button9, @Button10)", SQLcn)
                cmd.Parameters.AddWithValue("@Button1", reader("Button1"))
                cmd.Parameters.AddWithValue("@Button2", reader("Button2"))
                cmd.Parameters.AddWithValue("@Button3", reader("Button3"))
                cmd.Parameters.AddWithValue("@Button4", reader("Button4"))
                cmd.Parameters.AddWithValue("@Button5", reader("Button5"))
                cmd.Parameters.AddWithValue("@Button6", reader("Button6"))
                cmd.Parameters.AddWithValue("@Button7", reader("Button7"))
                cmd.Parameters.AddWithValue("@Button8", reader("Button8"))
                cmd.Parameters.AddWithValue("@Button9", reader("Button9"))
                cmd.Parameters.AddWithValue("@Button10", reader("Button10"))

                cmd.ExecuteNonQuery()
            End Using
            k += 1

        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        command3.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        SCEcn.Close()
        If SQLcn IsNot Nothing Then SQLcn.Close()
        End Try

        MsgBox("Table 25 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        modifiersSDF()
    End Sub
    ''' <summary>
    ''' Copies the two-column modifiers table row by row, clears it in rm.sdf and moves on to
    ''' submenubuttonsSDF. Like waitlistSDF, it appends to whatever the target table already holds.
    ''' </summary>
    Private Sub modifiersSDF()

        Dim SCEcn As New SqlCeConnection("Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;" & _
                                         "Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLcn As SQLiteConnection
        Dim command As SqlCeCommand
        Dim reader As SqlCeDataReader
        Dim command3 As SqlCeCommand

        command = New SqlCeCommand("SELECT * FROM modifiers", SCEcn)
        command3 = New SqlCeCommand("DELETE FROM modifiers", SCEcn)
        SCEcn.Open()
        Try
        reader = command.ExecuteReader()


        SQLcn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLcn.Open()
        Dim tx As SQLiteTransaction = SQLcn.BeginTransaction()

        While reader.Read()

            ' No key or duplicate check is made, so two identical source rows become two identical
            ' target rows.
            Using cmd As New SQLiteCommand("INSERT INTO modifiers (Modifier,Menu) VALUES (@Modifier, @Menu)", SQLcn)
                cmd.Parameters.AddWithValue("@Modifier", reader("Modifier"))
                cmd.Parameters.AddWithValue("@Menu", reader("Menu"))
                cmd.ExecuteNonQuery()
            End Using
            k += 1

        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        command3.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        SCEcn.Close()
        If SQLcn IsNot Nothing Then SQLcn.Close()
        End Try

        MsgBox("Table 26 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        submenubuttonsSDF()
    End Sub
    ''' <summary>
    ''' Copies submenubuttons after emptying the target table, clears the source, then calls
    ''' ChargeItProSDF.
    ''' </summary>
    Private Sub submenubuttonsSDF()

        Dim SCEcn As New SqlCeConnection("Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;" & _
                                         "Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLcn As SQLiteConnection
        Dim command As SqlCeCommand
        Dim reader As SqlCeDataReader
        Dim command3 As SqlCeCommand
        Dim command2 As SQLiteCommand

        command = New SqlCeCommand("SELECT * FROM submenubuttons", SCEcn)
        command3 = New SqlCeCommand("DELETE FROM submenubuttons", SCEcn)
        SCEcn.Open()
        Try
        reader = command.ExecuteReader()


        SQLcn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLcn.Open()
        command2 = New SQLiteCommand("DELETE FROM submenubuttons", SQLcn)
        command2.ExecuteNonQuery()

        While reader.Read()

            ' The column list uses Button1 to Button8 while the placeholders are lower case.
            ' SQLite column names are not case-sensitive, and each placeholder only has to match
            ' its parameter name below.
            Using cmd As New SQLiteCommand("INSERT INTO submenubuttons (Button1,Button2,Button3,Button4,Button5,Button6,Button7,Button8) VALUES (@button1, @button2, @button3, @button4, @button5, @button6, @button7, @button8)", SQLcn)
                cmd.Parameters.AddWithValue("@button1", reader("button1"))
                cmd.Parameters.AddWithValue("@button2", reader("button2"))
                cmd.Parameters.AddWithValue("@button3", reader("button3"))
                cmd.Parameters.AddWithValue("@button4", reader("button4"))
                cmd.Parameters.AddWithValue("@button5", reader("button5"))
                cmd.Parameters.AddWithValue("@button6", reader("button6"))
                cmd.Parameters.AddWithValue("@button7", reader("button7"))
                cmd.Parameters.AddWithValue("@button8", reader("button8"))

                cmd.ExecuteNonQuery()
            End Using
            k += 1

        End While
        Label11.Text = "Status: " & k & " records copied..."
        command3.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        SCEcn.Close()
        If SQLcn IsNot Nothing Then SQLcn.Close()
        End Try

        MsgBox("Table 27 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ChargeItProSDF()
    End Sub
    ''' <summary>
    ''' Copies the ChargeItPro rows (UserID, password and Setup) into RM.db3, appending to the
    ''' target. It then clears the source table and calls CouponClassSDF.
    ''' </summary>
    Private Sub ChargeItProSDF()

        Dim SCEcn As New SqlCeConnection("Data Source=" & Application.StartupPath & "\rm.sdf;Encrypt Database=True;" & _
                                         "Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SQLcn As SQLiteConnection
        Dim command As SqlCeCommand
        Dim reader As SqlCeDataReader
        Dim command3 As SqlCeCommand

        command = New SqlCeCommand("SELECT * FROM ChargeItPro", SCEcn)
        command3 = New SqlCeCommand("DELETE FROM ChargeItPro", SCEcn)
        SCEcn.Open()
        Try
        reader = command.ExecuteReader()


        SQLcn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        SQLcn.Open()
        Dim tx As SQLiteTransaction = SQLcn.BeginTransaction()

        While reader.Read()

            ' The brackets quote password as a column identifier, a form of quoting SQLite
            ' accepts. The parameter name needs no quoting.
            Using cmd As New SQLiteCommand("INSERT INTO ChargeItPro (UserID,[password],Setup) VALUES (@UserID,@password,@Setup)", SQLcn)
                cmd.Parameters.AddWithValue("@UserID", reader("UserID"))
                ' The value is written exactly as read from rm.sdf, with no conversion on the way.
                cmd.Parameters.AddWithValue("@password", reader("password"))
                cmd.Parameters.AddWithValue("@Setup", reader("Setup"))

                cmd.ExecuteNonQuery()
            End Using
            k += 1

        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        ' Removes the old ChargeItPro rows from rm.sdf once every one of them has been written to
        ' RM.db3.
        command3.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        SCEcn.Close()
        If SQLcn IsNot Nothing Then SQLcn.Close()
        End Try

        MsgBox("Table 28 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Continues the chain with the next table. This method returns only after CouponClassSDF
        ' and everything it calls have returned.
        CouponClassSDF()

    End Sub


End Class
