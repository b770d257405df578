Imports cod = System.Data.OleDb
Imports SQL = System.Data.SQLite

Partial Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the floor table. Unlike most of the methods below, it empties the SQLite table before
    ''' inserting, so the result holds only the rows read from Access. An emptied Access table, as a
    ''' rerun finds it, leaves the SQLite rows as they are.
    ''' </summary>
    Private Sub floorACCDB()
        ' Connects to rm.pos through the ACE OLE DB provider, with the file path built from the
        ' startup folder.
        Dim access As New cod.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqlite As SQL.SQLiteConnection
        Dim oledbcmd As New cod.OleDbCommand("SELECT * FROM floor", access)
        Dim sqlitecmd As SQL.SQLiteCommand
        ' Built now but run only after every row has been inserted, so the source is cleared only
        ' once the copy loop has finished without throwing.
        Dim delete As New cod.OleDbCommand("DELETE FROM floor", access)

        access.Open()

        Dim reader As cod.OleDbDataReader
        Try
        ' A forward-only reader that stays open on the Access connection for the whole loop below;
        ' it is closed just before the Access delete.
        reader = oledbcmd.ExecuteReader

        ' Each method opens its own connection to RM.db3 and closes it before chaining on, so no
        ' SQLite connection is carried from one table to the next.
        sqlite = New SQL.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        sqlite.Open()

        ' Clears the destination before any rows arrive. Without this step, running the copy again
        ' would leave every floor row in SQLite twice. Skipped when the Access table is empty, as
        ' a rerun finds it, so the SQLite rows stay as they are.
        sqlitecmd = New SQL.SQLiteCommand("DELETE FROM floor", sqlite)
        If reader.HasRows Then sqlitecmd.ExecuteNonQuery()


        ' Runs once per source row; an empty Access table skips the loop entirely, leaves k
        ' unchanged, and still runs the delete and the chain call below.
        Do While reader.Read = True
            ' The statement lists 67 columns, t1 to t54 and b1 to b13, and each needs a parameter
            ' of the same name below. A fresh command is created for every row and disposed at End
            ' Using, so no parameters carry over between rows.
            Using insertcmd As New SQL.SQLiteCommand("INSERT INTO floor (t1,t2,t3,t4,t5,t6,t7,t8,t9,t10,t11,t12,t13,t14,t15,t16,t17,t18,t19,t20,t21,t22,t23,t24,t25,t26,t27,t28,t29,t30,t31,t32,t33,t34,t35,t36,t37,t38,t39,t40,t41,t42,t43,t44,t45,t46,t47,t48,t49,t50,t51,t52,t53,t54,b1,b2,b3,b4,b5,b6,b7,b8,b9,b10,b11,b12,b13) VALUES (@t1, @t2, @t3, @t4, @t5, @t6, @t7, @t8, @t9, @t10, @t11, @t12, @t13, @t14, @t15, @t16, @t17, @t18, @t19, @t20, @t21, @t22, @t23, @t24, @t25, @t26, @t27, @t28, @t29, @t30, @t31, @t32, @t33, @t34, @t35, @t36, @t37, @t38, @t39, @t40, @t41, @t42, @t43, @t44, @t45, @t46, @t47, @t48, @t49, @t50, @t51, @t52, @t53, @t54, @b1, @b2, @b3, @b4, @b5, @b6, @b7, @b8, @b9, @b10, @b11, @b12, @b13)", sqlite)

                ' Each value goes across exactly as the reader returns it; AddWithValue takes the
                ' parameter type from the value's runtime type, and a null field arrives as
                ' DBNull.Value.
                insertcmd.Parameters.AddWithValue("@t1", reader("t1"))
                insertcmd.Parameters.AddWithValue("@t2", reader("t2"))
                insertcmd.Parameters.AddWithValue("@t3", reader("t3"))
                insertcmd.Parameters.AddWithValue("@t4", reader("t4"))
                insertcmd.Parameters.AddWithValue("@t5", reader("t5"))
                insertcmd.Parameters.AddWithValue("@t6", reader("t6"))
                insertcmd.Parameters.AddWithValue("@t7", reader("t7"))
                insertcmd.Parameters.AddWithValue("@t8", reader("t8"))
                insertcmd.Parameters.AddWithValue("@t9", reader("t9"))
                insertcmd.Parameters.AddWithValue("@t10", reader("t10"))
                insertcmd.Parameters.AddWithValue("@t11", reader("t11"))
                insertcmd.Parameters.AddWithValue("@t12", reader("t12"))
                insertcmd.Parameters.AddWithValue("@t13", reader("t13"))
                insertcmd.Parameters.AddWithValue("@t14", reader("t14"))
                insertcmd.Parameters.AddWithValue("@t15", reader("t15"))
                insertcmd.Parameters.AddWithValue("@t16", reader("t16"))
                insertcmd.Parameters.AddWithValue("@t17", reader("t17"))
                insertcmd.Parameters.AddWithValue("@t18", reader("t18"))
                insertcmd.Parameters.AddWithValue("@t19", reader("t19"))
                insertcmd.Parameters.AddWithValue("@t20", reader("t20"))
                insertcmd.Parameters.AddWithValue("@t21", reader("t21"))
                insertcmd.Parameters.AddWithValue("@t22", reader("t22"))
                insertcmd.Parameters.AddWithValue("@t23", reader("t23"))
                insertcmd.Parameters.AddWithValue("@t24", reader("t24"))
                insertcmd.Parameters.AddWithValue("@t25", reader("t25"))
                insertcmd.Parameters.AddWithValue("@t26", reader("t26"))
                insertcmd.Parameters.AddWithValue("@t27", reader("t27"))
                insertcmd.Parameters.AddWithValue("@t28", reader("t28"))
                insertcmd.Parameters.AddWithValue("@t29", reader("t29"))
                insertcmd.Parameters.AddWithValue("@t30", reader("t30"))
                insertcmd.Parameters.AddWithValue("@t31", reader("t31"))
                insertcmd.Parameters.AddWithValue("@t32", reader("t32"))
                insertcmd.Parameters.AddWithValue("@t33", reader("t33"))
                insertcmd.Parameters.AddWithValue("@t34", reader("t34"))
                insertcmd.Parameters.AddWithValue("@t35", reader("t35"))
                insertcmd.Parameters.AddWithValue("@t36", reader("t36"))
                insertcmd.Parameters.AddWithValue("@t37", reader("t37"))
                insertcmd.Parameters.AddWithValue("@t38", reader("t38"))
                insertcmd.Parameters.AddWithValue("@t39", reader("t39"))
                insertcmd.Parameters.AddWithValue("@t40", reader("t40"))
                insertcmd.Parameters.AddWithValue("@t41", reader("t41"))
                insertcmd.Parameters.AddWithValue("@t42", reader("t42"))
                insertcmd.Parameters.AddWithValue("@t43", reader("t43"))
                insertcmd.Parameters.AddWithValue("@t44", reader("t44"))
                insertcmd.Parameters.AddWithValue("@t45", reader("t45"))
                insertcmd.Parameters.AddWithValue("@t46", reader("t46"))
                insertcmd.Parameters.AddWithValue("@t47", reader("t47"))
                insertcmd.Parameters.AddWithValue("@t48", reader("t48"))
                insertcmd.Parameters.AddWithValue("@t49", reader("t49"))
                insertcmd.Parameters.AddWithValue("@t50", reader("t50"))
                insertcmd.Parameters.AddWithValue("@t51", reader("t51"))
                insertcmd.Parameters.AddWithValue("@t52", reader("t52"))
                insertcmd.Parameters.AddWithValue("@t53", reader("t53"))
                insertcmd.Parameters.AddWithValue("@t54", reader("t54"))
                insertcmd.Parameters.AddWithValue("@b1", reader("b1"))
                insertcmd.Parameters.AddWithValue("@b2", reader("b2"))
                insertcmd.Parameters.AddWithValue("@b3", reader("b3"))
                insertcmd.Parameters.AddWithValue("@b4", reader("b4"))
                insertcmd.Parameters.AddWithValue("@b5", reader("b5"))
                insertcmd.Parameters.AddWithValue("@b6", reader("b6"))
                insertcmd.Parameters.AddWithValue("@b7", reader("b7"))
                insertcmd.Parameters.AddWithValue("@b8", reader("b8"))
                insertcmd.Parameters.AddWithValue("@b9", reader("b9"))
                insertcmd.Parameters.AddWithValue("@b10", reader("b10"))
                insertcmd.Parameters.AddWithValue("@b11", reader("b11"))
                insertcmd.Parameters.AddWithValue("@b12", reader("b12"))
                insertcmd.Parameters.AddWithValue("@b13", reader("b13"))

                ' No transaction is opened, so each insert commits on its own. If a later row
                ' fails, the rows already inserted stay in SQLite while the Access rows remain,
                ' because the delete has not run yet.
                insertcmd.ExecuteNonQuery()

            End Using
            ' Counted after the insert succeeds, so a row whose insert throws is never counted.
            k += 1
        Loop

        Label11.Text = "Status: " & k & " records copied..."
        ' Clears the Access floor table only after all its rows reached SQLite; the reader opened
        ' on the same connection is closed first.
        reader.Close()
        delete.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        access.Close()
        If sqlite IsNot Nothing Then sqlite.Close()
        End Try

        ' MsgBox is modal, so the next table is not touched until the user dismisses this message.
        MsgBox("Table 24 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Hands control to the next table. Each copy method ends this way, so the call stack grows
        ' by one frame per table until the chain ends.
        modifierbuttonsACCDB()
    End Sub
    ''' <summary>
    ''' Copies modifierbuttons using the same sequence as floorACCDB, but without first emptying the
    ''' SQLite table, so the copied rows are added to any rows already there.
    ''' </summary>
    Private Sub modifierbuttonsACCDB()
        Dim access As New cod.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqlite As SQL.SQLiteConnection
        Dim oledbcmd As New cod.OleDbCommand("SELECT * FROM modifierbuttons", access)
        Dim delete As New cod.OleDbCommand("DELETE FROM modifierbuttons", access)

        access.Open()

        Dim reader As cod.OleDbDataReader
        Try
        reader = oledbcmd.ExecuteReader

        sqlite = New SQL.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        sqlite.Open()
        Dim tx As SQL.SQLiteTransaction = sqlite.BeginTransaction()

        Do While reader.Read = True
            ' Ten columns, Button1 to Button10, each matched by name to a parameter and to a
            ' reader column.
            Using insertcmd As New SQL.SQLiteCommand("INSERT INTO modifierbuttons (Button1,Button2,Button3,Button4,Button5,Button6,Button7,Button8,Button9,Button10) VALUES (@Button1, @Button2, @Button3, @Button4, @Button5, @Button6, @Button7, @Button8, @Button9, @Button10)", sqlite)
                insertcmd.Parameters.AddWithValue("@Button1", reader("Button1"))
                insertcmd.Parameters.AddWithValue("@Button2", reader("Button2"))
                insertcmd.Parameters.AddWithValue("@Button3", reader("Button3"))
                insertcmd.Parameters.AddWithValue("@Button4", reader("Button4"))
                insertcmd.Parameters.AddWithValue("@Button5", reader("Button5"))
                insertcmd.Parameters.AddWithValue("@Button6", reader("Button6"))
                insertcmd.Parameters.AddWithValue("@Button7", reader("Button7"))
                insertcmd.Parameters.AddWithValue("@Button8", reader("Button8"))
                insertcmd.Parameters.AddWithValue("@Button9", reader("Button9"))
                insertcmd.Parameters.AddWithValue("@Button10", reader("Button10"))
                insertcmd.ExecuteNonQuery()
            End Using
            ' Adds to the same total carried over from earlier tables, so the count shown below
            ' includes the floor rows.
            k += 1
        Loop
        tx.Commit()

        Label11.Text = "Status: " & k & " records copied..."
        ' Runs after the loop; if any insert threw, control never gets here and the Access rows
        ' stay in place.
        reader.Close()
        delete.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        access.Close()
        If sqlite IsNot Nothing Then sqlite.Close()
        End Try

        MsgBox("Table 25 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Moves on to the modifiers table once the message is dismissed.
        modifiersACCDB()
    End Sub
    ''' <summary>
    ''' Copies modifiers, two columns per row, adding to the SQLite table without clearing it first.
    ''' </summary>
    Private Sub modifiersACCDB()
        Dim access As New cod.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqlite As SQL.SQLiteConnection
        Dim oledbcmd As New cod.OleDbCommand("SELECT * FROM modifiers", access)
        Dim delete As New cod.OleDbCommand("DELETE FROM modifiers", access)

        access.Open()

        Dim reader As cod.OleDbDataReader
        Try
        reader = oledbcmd.ExecuteReader

        sqlite = New SQL.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        sqlite.Open()
        Dim tx As SQL.SQLiteTransaction = sqlite.BeginTransaction()

        Do While reader.Read = True
            ' Modifier and Menu are copied as a pair in the same row, so the link between a
            ' modifier and its menu is kept.
            Using insertcmd As New SQL.SQLiteCommand("INSERT INTO modifiers (Modifier,Menu) VALUES (@Modifier, @Menu)", sqlite)
                insertcmd.Parameters.AddWithValue("@Modifier", reader("Modifier"))
                insertcmd.Parameters.AddWithValue("@Menu", reader("Menu"))
                insertcmd.ExecuteNonQuery()
            End Using
            k += 1
        Loop
        tx.Commit()

        Label11.Text = "Status: " & k & " records copied..."
        ' Deleting only after the loop means a failed run can be repeated against the same Access
        ' data.
        reader.Close()
        delete.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        access.Close()
        If sqlite IsNot Nothing Then sqlite.Close()
        End Try

        MsgBox("Table 26 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        submenubuttonsACCDB()
    End Sub
    ''' <summary>
    ''' Copies submenubuttons. Like floorACCDB, it empties the SQLite table first, so the copied
    ''' rows replace the old ones instead of adding to them. An emptied Access table, as a rerun
    ''' finds it, leaves the SQLite rows as they are.
    ''' </summary>
    Private Sub submenubuttonsACCDB()
        Dim access As New cod.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqlite As SQL.SQLiteConnection
        Dim oledbcmd As New cod.OleDbCommand("SELECT * FROM submenubuttons", access)
        Dim sqlitecmd As SQL.SQLiteCommand
        Dim delete As New cod.OleDbCommand("DELETE FROM submenubuttons", access)

        access.Open()

        Dim reader As cod.OleDbDataReader
        Try
        reader = oledbcmd.ExecuteReader

        sqlite = New SQL.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        sqlite.Open()

        ' The destination is cleared before the Access reader is read, so if the loop later
        ' throws, the SQLite table can be left holding only part of the rows.
        sqlitecmd = New SQL.SQLiteCommand("DELETE FROM submenubuttons", sqlite)
        If reader.HasRows Then sqlitecmd.ExecuteNonQuery()

        Do While reader.Read = True
            ' Eight columns, Button1 to Button8.
            Using insertcmd As New SQL.SQLiteCommand("INSERT INTO submenubuttons (Button1,Button2,Button3,Button4,Button5,Button6,Button7,Button8) VALUES (@button1, @button2, @button3, @button4, @button5, @button6, @button7, @button8)", sqlite)
                insertcmd.Parameters.AddWithValue("@button1", reader("button1"))
                insertcmd.Parameters.AddWithValue("@button2", reader("button2"))
                insertcmd.Parameters.AddWithValue("@button3", reader("button3"))
                insertcmd.Parameters.AddWithValue("@button4", reader("button4"))
                insertcmd.Parameters.AddWithValue("@button5", reader("button5"))
                insertcmd.Parameters.AddWithValue("@button6", reader("button6"))
                insertcmd.Parameters.AddWithValue("@button7", reader("button7"))
                insertcmd.Parameters.AddWithValue("@button8", reader("button8"))
                insertcmd.ExecuteNonQuery()
            End Using
            k += 1
        Loop

        Label11.Text = "Status: " & k & " records copied..."
        ' Source rows are removed only after all eight-column inserts have completed.
        reader.Close()
        delete.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        access.Close()
        If sqlite IsNot Nothing Then sqlite.Close()
        End Try

        MsgBox("Table 27 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Continues with the card processing setup table.
        ChargeItProACCDB()
    End Sub
    ''' <summary>
    ''' Copies the ChargeItPro rows into SQLite, adding to any rows already there.
    ''' </summary>
    Private Sub ChargeItProACCDB()
        Dim access As New cod.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqlite As SQL.SQLiteConnection
        Dim oledbcmd As New cod.OleDbCommand("SELECT * FROM ChargeItPro", access)
        Dim delete As New cod.OleDbCommand("DELETE FROM ChargeItPro", access)

        access.Open()

        Dim reader As cod.OleDbDataReader
        Try
        reader = oledbcmd.ExecuteReader

        sqlite = New SQL.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        sqlite.Open()
        Dim tx As SQL.SQLiteTransaction = sqlite.BeginTransaction()

        Do While reader.Read = True
            ' The password column name is written in square brackets, a form of identifier quoting
            ' that SQLite accepts, so the column name is passed through as an identifier.
            Using insertcmd As New SQL.SQLiteCommand("INSERT INTO ChargeItPro (UserID,[password],Setup) VALUES (@UserID,@password,@Setup)", sqlite)
                insertcmd.Parameters.AddWithValue("@UserID", reader("UserID"))
                ' The stored value is copied unchanged, so it has the same form in SQLite as it
                ' had in Access.
                insertcmd.Parameters.AddWithValue("@password", reader("password"))
                insertcmd.Parameters.AddWithValue("@Setup", reader("Setup"))
                insertcmd.ExecuteNonQuery()
            End Using
            k += 1
        Loop
        tx.Commit()

        Label11.Text = "Status: " & k & " records copied..."
        ' After this runs, the setup rows exist only in the SQLite table.
        reader.Close()
        delete.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        access.Close()
        If sqlite IsNot Nothing Then sqlite.Close()
        End Try

        MsgBox("Table 28 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Continues with the first of the coupon rule tables.
        CouponClassACCDB()
    End Sub
    ''' <summary>
    ''' Copies CouponClass. The coupon methods follow the same pattern, each copying cpncode
    ''' together with one other field.
    ''' </summary>
    Private Sub CouponClassACCDB()
        Dim access As New cod.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqlite As SQL.SQLiteConnection
        Dim oledbcmd As New cod.OleDbCommand("SELECT * FROM CouponClass", access)
        Dim delete As New cod.OleDbCommand("DELETE FROM CouponClass", access)

        access.Open()

        Dim reader As cod.OleDbDataReader
        Try
        reader = oledbcmd.ExecuteReader

        sqlite = New SQL.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        sqlite.Open()
        Dim tx As SQL.SQLiteTransaction = sqlite.BeginTransaction()

        Do While reader.Read = True
            ' cpncode is copied together with Class in each row, which keeps the two values of
            ' that row together in SQLite.
            Using insertcmd As New SQL.SQLiteCommand("INSERT INTO CouponClass (cpncode,Class) VALUES (@cpncode,@Class)", sqlite)
                insertcmd.Parameters.AddWithValue("@cpncode", reader("cpncode"))
                insertcmd.Parameters.AddWithValue("@Class", reader("Class"))
                insertcmd.ExecuteNonQuery()
            End Using
            k += 1
        Loop
        tx.Commit()

        ' The label shows the running total across all tables copied so far, not only the
        ' CouponClass rows.
        Label11.Text = "Status: " & k & " records copied..."
        reader.Close()
        delete.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        access.Close()
        If sqlite IsNot Nothing Then sqlite.Close()
        End Try

        ' The table numbers in these messages run in step with the calls, from 24 at floor to 32
        ' at CouponItem.
        MsgBox("Table 29 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        CouponDateACCDB()
    End Sub
    ''' <summary>
    ''' Copies CouponDate, pairing each cpncode with a CpnDate value.
    ''' </summary>
    Private Sub CouponDateACCDB()

        Dim access As New cod.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqlite As SQL.SQLiteConnection
        Dim oledbcmd As New cod.OleDbCommand("SELECT * FROM CouponDate", access)
        Dim delete As New cod.OleDbCommand("DELETE FROM CouponDate", access)

        access.Open()

        Dim reader As cod.OleDbDataReader
        Try
        reader = oledbcmd.ExecuteReader

        sqlite = New SQL.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        sqlite.Open()
        Dim tx As SQL.SQLiteTransaction = sqlite.BeginTransaction()

        Do While reader.Read = True
            Using insertcmd As New SQL.SQLiteCommand("INSERT INTO CouponDate (cpncode,CpnDate) VALUES (@cpncode,@CpnDate)", sqlite)
                insertcmd.Parameters.AddWithValue("@cpncode", reader("cpncode"))
                ' The parameter type follows whatever type the OLE DB reader returns for CpnDate,
                ' so the Access column type decides how the date is bound.
                insertcmd.Parameters.AddWithValue("@CpnDate", reader("CpnDate"))
                insertcmd.ExecuteNonQuery()
            End Using
            k += 1
        Loop
        tx.Commit()

        Label11.Text = "Status: " & k & " records copied..."
        ' The Access rows are removed once every date row has been inserted.
        reader.Close()
        delete.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        access.Close()
        If sqlite IsNot Nothing Then sqlite.Close()
        End Try

        MsgBox("Table 30 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        CouponDayACCDB()
    End Sub
    ''' <summary>
    ''' Copies CouponDay, pairing each cpncode with a CpnDay value.
    ''' </summary>
    Private Sub CouponDayACCDB()
        Dim access As New cod.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqlite As SQL.SQLiteConnection
        Dim oledbcmd As New cod.OleDbCommand("SELECT * FROM CouponDay", access)
        Dim delete As New cod.OleDbCommand("DELETE FROM CouponDay", access)

        access.Open()

        Dim reader As cod.OleDbDataReader
        Try
        reader = oledbcmd.ExecuteReader

        sqlite = New SQL.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        sqlite.Open()
        Dim tx As SQL.SQLiteTransaction = sqlite.BeginTransaction()

        Do While reader.Read = True
            Using insertcmd As New SQL.SQLiteCommand("INSERT INTO CouponDay (cpncode,CpnDay) VALUES (@cpncode,@CpnDay)", sqlite)
                insertcmd.Parameters.AddWithValue("@cpncode", reader("cpncode"))
                ' CpnDay is passed through as read, with no conversion between the two databases.
                insertcmd.Parameters.AddWithValue("@CpnDay", reader("CpnDay"))
                insertcmd.ExecuteNonQuery()
            End Using
            k += 1
        Loop
        tx.Commit()

        Label11.Text = "Status: " & k & " records copied..."
        ' As in the other methods, the reader on the same connection is closed before the delete
        ' runs.
        reader.Close()
        delete.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        access.Close()
        If sqlite IsNot Nothing Then sqlite.Close()
        End Try

        MsgBox("Table 31 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        CouponItemACCDB()
    End Sub
    ''' <summary>
    ''' Copies CouponItem, pairing each cpncode with an Item value. The reader variable is declared
    ''' with the other locals here but assigned the same way as in the methods above.
    ''' </summary>
    Private Sub CouponItemACCDB()
        Dim access As New cod.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqlite As SQL.SQLiteConnection
        Dim oledbcmd As New cod.OleDbCommand("SELECT * FROM CouponItem", access)
        Dim delete As New cod.OleDbCommand("DELETE FROM CouponItem", access)
        Dim reader As cod.OleDbDataReader

        access.Open()

        Try
        reader = oledbcmd.ExecuteReader

        sqlite = New SQL.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")
        sqlite.Open()
        Dim tx As SQL.SQLiteTransaction = sqlite.BeginTransaction()

        Do While reader.Read = True
            ' Any number of rows can share a cpncode; each row is inserted separately, without
            ' checking for duplicates.
            Using insertcmd As New SQL.SQLiteCommand("INSERT INTO CouponItem (cpncode,Item) VALUES (@cpncode,@Item)", sqlite)
                insertcmd.Parameters.AddWithValue("@cpncode", reader("cpncode"))
                insertcmd.Parameters.AddWithValue("@Item", reader("Item"))
                insertcmd.ExecuteNonQuery()
            End Using
            k += 1
        Loop
        tx.Commit()
        ' After the loop, k also includes the rows copied by every earlier method in the chain.
        Label11.Text = "Status: " & k & " records copied..."
        ' Clears CouponItem in Access once its rows are in SQLite.
        reader.Close()
        delete.ExecuteNonQuery()
        Finally
        If reader IsNot Nothing Then reader.Close()
        access.Close()
        If sqlite IsNot Nothing Then sqlite.Close()
        End Try

        ' Shown before the next table starts, so the user confirms each step in turn.
        MsgBox("Table 32 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Passes control to CouponLinesACCDB, which continues the chain.
        CouponLinesACCDB()
    End Sub

End Class
