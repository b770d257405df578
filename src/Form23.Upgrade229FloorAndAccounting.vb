Imports ADODB
Imports cipeinet
Imports ADODB.Connection
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.Office.Interop
Partial Friend Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the floor table. It reads every floor row from the Access file into a DataTable,
    ''' then empties the SQLite floor table and inserts each row with all 67 columns (t1 to t54 and
    ''' b1 to b13). Finally it empties the Access floor table and hands control to accounting.
    ''' </summary>
    Private Sub floor()

        Dim strcn As String

        Dim cn As ADODB.Connection
        cn = New ADODB.Connection()
        Dim cmd As ADODB.Command
        cmd = New ADODB.Command()
        Dim lreader As System.Data.SQLite.SQLiteDataReader
        Dim dbcon As System.Data.SQLite.SQLiteConnection
        Dim rs As ADODB.Recordset
        Dim dt As DataTable
        rs = New ADODB.Recordset
        ' RM.db3 is looked for in the program's startup folder, so the target database sits beside
        ' the executable. Every table method builds this same string.
        dbcon = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")

        Dim MyCommand As System.Data.SQLite.SQLiteCommand = New System.Data.SQLite.SQLiteCommand("SELECT * FROM floor", dbcon)
        Try
        dbcon.Open()
        ' The reader over SELECT * stays open for the whole method and is closed near the end,
        ' just before the SQLite connection.
        lreader = MyCommand.ExecuteReader()

        ' The Access file is named without a folder, and C:\POS is passed as the driver's default
        ' directory.
        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"

        cn.Open(strcn, "", "", -1)
        rs = cn.Execute("SELECT * FROM floor")

        dt = New DataTable()
        ' The Fill overload that accepts an ADO recordset converts rs into DataTable rows, so the
        ' loop below can read columns by name. The adapter has no command of its own and serves
        ' only this conversion.
        Using da As New OleDbDataAdapter()
            da.Fill(dt, rs)
        End Using
        ' Clearing the target first means a rerun replaces the floor rows instead of adding a
        ' second copy. Any floor rows that exist only in SQLite are lost.
        MyCommand = New System.Data.SQLite.SQLiteCommand("DELETE FROM Floor", dbcon)
        MyCommand.ExecuteNonQuery()

        ' If the Access table is empty the loop never runs and k is unchanged, and SQLite floor
        ' stays empty because it was cleared above.
        For Each row As DataRow In dt.Rows

            ' A new command is built for each row and run without a transaction, so each insert
            ' commits on its own. If a row throws, earlier rows stay in SQLite and the methods
            ' later in the chain never run.
            Using remove As New System.Data.SQLite.SQLiteCommand("INSERT INTO floor (t1,t2,t3,t4,t5,t6,t7,t8,t9,t10,t11,t12,t13,t14,t15,t16,t17,t18,t19,t20,t21,t22,t23,t24,t25,t26,t27,t28,t29,t30,t31,t32,t33,t34,t35,t36,t37,t38,t39,t40,t41,t42,t43,t44,t45,t46,t47,t48,t49,t50,t51,t52,t53,t54,b1,b2,b3,b4,b5,b6,b7,b8,b9,b10,b11,b12,b13) VALUES (@t1, @t2, @t3, @t4, @t5, @t6, @t7, @t8, @t9, @t10, @t11, @t12, @t13, @t14, @t15, @t16, @t17, @t18, @t19, @t20, @t21, @t22, @t23, @t24, @t25, @t26, @t27, @t28, @t29, @t30, @t31, @t32, @t33, @t34, @t35, @t36, @t37, @t38, @t39, @t40, @t41, @t42, @t43, @t44, @t45, @t46, @t47, @t48, @t49, @t50, @t51, @t52, @t53, @t54, @b1, @b2, @b3, @b4, @b5, @b6, @b7, @b8, @b9, @b10, @b11, @b12, @b13)", dbcon)
                ' AddWithValue passes each value as read from Access, so a DBNull there is written
                ' as NULL. If a column name is missing from the source row, row("...") throws
                ' before the insert runs.
                remove.Parameters.AddWithValue("@t1", row("t1"))
                remove.Parameters.AddWithValue("@t2", row("t2"))
                remove.Parameters.AddWithValue("@t3", row("t3"))
                remove.Parameters.AddWithValue("@t4", row("t4"))
                remove.Parameters.AddWithValue("@t5", row("t5"))
                remove.Parameters.AddWithValue("@t6", row("t6"))
                remove.Parameters.AddWithValue("@t7", row("t7"))
                remove.Parameters.AddWithValue("@t8", row("t8"))
                remove.Parameters.AddWithValue("@t9", row("t9"))
                remove.Parameters.AddWithValue("@t10", row("t10"))
                remove.Parameters.AddWithValue("@t11", row("t11"))
                remove.Parameters.AddWithValue("@t12", row("t12"))
                remove.Parameters.AddWithValue("@t13", row("t13"))
                remove.Parameters.AddWithValue("@t14", row("t14"))
                remove.Parameters.AddWithValue("@t15", row("t15"))
                remove.Parameters.AddWithValue("@t16", row("t16"))
                remove.Parameters.AddWithValue("@t17", row("t17"))
                remove.Parameters.AddWithValue("@t18", row("t18"))
                remove.Parameters.AddWithValue("@t19", row("t19"))
                remove.Parameters.AddWithValue("@t20", row("t20"))
                remove.Parameters.AddWithValue("@t21", row("t21"))
                remove.Parameters.AddWithValue("@t22", row("t22"))
                remove.Parameters.AddWithValue("@t23", row("t23"))
                remove.Parameters.AddWithValue("@t24", row("t24"))
                remove.Parameters.AddWithValue("@t25", row("t25"))
                remove.Parameters.AddWithValue("@t26", row("t26"))
                remove.Parameters.AddWithValue("@t27", row("t27"))
                remove.Parameters.AddWithValue("@t28", row("t28"))
                remove.Parameters.AddWithValue("@t29", row("t29"))
                remove.Parameters.AddWithValue("@t30", row("t30"))
                remove.Parameters.AddWithValue("@t31", row("t31"))
                remove.Parameters.AddWithValue("@t32", row("t32"))
                remove.Parameters.AddWithValue("@t33", row("t33"))
                remove.Parameters.AddWithValue("@t34", row("t34"))
                remove.Parameters.AddWithValue("@t35", row("t35"))
                remove.Parameters.AddWithValue("@t36", row("t36"))
                remove.Parameters.AddWithValue("@t37", row("t37"))
                remove.Parameters.AddWithValue("@t38", row("t38"))
                remove.Parameters.AddWithValue("@t39", row("t39"))
                remove.Parameters.AddWithValue("@t40", row("t40"))
                remove.Parameters.AddWithValue("@t41", row("t41"))
                remove.Parameters.AddWithValue("@t42", row("t42"))
                remove.Parameters.AddWithValue("@t43", row("t43"))
                remove.Parameters.AddWithValue("@t44", row("t44"))
                remove.Parameters.AddWithValue("@t45", row("t45"))
                remove.Parameters.AddWithValue("@t46", row("t46"))
                remove.Parameters.AddWithValue("@t47", row("t47"))
                remove.Parameters.AddWithValue("@t48", row("t48"))
                remove.Parameters.AddWithValue("@t49", row("t49"))
                remove.Parameters.AddWithValue("@t50", row("t50"))
                remove.Parameters.AddWithValue("@t51", row("t51"))
                remove.Parameters.AddWithValue("@t52", row("t52"))
                remove.Parameters.AddWithValue("@t53", row("t53"))
                remove.Parameters.AddWithValue("@t54", row("t54"))
                remove.Parameters.AddWithValue("@b1", row("b1"))
                remove.Parameters.AddWithValue("@b2", row("b2"))
                remove.Parameters.AddWithValue("@b3", row("b3"))
                remove.Parameters.AddWithValue("@b4", row("b4"))
                remove.Parameters.AddWithValue("@b5", row("b5"))
                remove.Parameters.AddWithValue("@b6", row("b6"))
                remove.Parameters.AddWithValue("@b7", row("b7"))
                remove.Parameters.AddWithValue("@b8", row("b8"))
                remove.Parameters.AddWithValue("@b9", row("b9"))
                remove.Parameters.AddWithValue("@b10", row("b10"))
                remove.Parameters.AddWithValue("@b11", row("b11"))
                remove.Parameters.AddWithValue("@b12", row("b12"))
                remove.Parameters.AddWithValue("@b13", row("b13"))

                remove.ExecuteNonQuery()
            End Using
            ' Example: if k is 0 on entry and Access holds 12 floor rows, k ends at 12 and the
            ' label reads "Status: 12 records copied...".
            k = k + 1
        Next
        ' The label is set once, after the loop, so it shows no progress while rows are being
        ' inserted.
        Label11.Text = "Status: " & k & " records copied..."

        ' The Access floor table is emptied only after every insert has succeeded; if an insert
        ' throws, this line is never reached and the source keeps its rows. After a successful
        ' run, calling floor again would clear SQLite floor and insert nothing.
        rs = (cn.Execute("DELETE FROM floor"))
        cn.Close()


        rs = Nothing
        cmd = Nothing
        cn = Nothing
        lreader.Close()
        dbcon.Close()
        Finally
            If lreader IsNot Nothing Then lreader.Close()
            dbcon.Close()
            If cn IsNot Nothing AndAlso cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
        End Try

        ' MsgBox is modal, so the next table does not start until the user dismisses this box. "16
        ' of 28" is fixed text, not computed.
        MsgBox("Table 16 of 28 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        ' Each table method calls the next one from inside itself, so the chain floor, accounting,
        ' accountingtemp, cashbalance, mainsubmenubuttons, refunds runs as nested calls on one
        ' stack.
        accounting()
    End Sub
    ''' <summary>
    ''' Copies the accounting table's nine columns from Access into SQLite, using the same open,
    ''' fill and per-row insert pattern as floor. It then empties the Access accounting table and
    ''' continues with accountingtemp.
    ''' </summary>
    Private Sub accounting()

        Dim strcn As String

        Dim cn As ADODB.Connection
        cn = New ADODB.Connection()
        Dim cmd As ADODB.Command
        cmd = New ADODB.Command()
        Dim lreader As System.Data.SQLite.SQLiteDataReader
        Dim dbcon As System.Data.SQLite.SQLiteConnection
        Dim rs As ADODB.Recordset
        Dim dt As DataTable
        rs = New ADODB.Recordset
        dbcon = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")

        Dim MyCommand As System.Data.SQLite.SQLiteCommand = New System.Data.SQLite.SQLiteCommand("SELECT * FROM accounting", dbcon)
        Try
        dbcon.Open()
        lreader = MyCommand.ExecuteReader()

        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"

        cn.Open(strcn, "", "", -1)
        rs = cn.Execute("SELECT * FROM accounting")

        dt = New DataTable()
        Using da As New OleDbDataAdapter()
            da.Fill(dt, rs)
        End Using

        ' One transaction for the whole table: if an insert throws, none of the rows stay in SQLite
        ' and the Access rows stay for the next run.
        Dim tx As System.Data.SQLite.SQLiteTransaction = dbcon.BeginTransaction()
        For Each row As DataRow In dt.Rows

            ' Date is written in brackets, an identifier quoting form SQLite accepts, so it is
            ' read as a column name; the parameter @Date is matched by its own name.
            Using remove As New System.Data.SQLite.SQLiteCommand("INSERT INTO accounting (checkid,Description,withdrawal,deposit,Category,cleared,[Date],payee,accountid) VALUES (@checkid, @Description, @withdrawal, @deposit, @Category, @cleared, @Date, @payee, @accountid)", dbcon)
                remove.Parameters.AddWithValue("@checkid", row("checkid"))
                remove.Parameters.AddWithValue("@Description", row("Description"))
                remove.Parameters.AddWithValue("@withdrawal", row("withdrawal"))
                remove.Parameters.AddWithValue("@deposit", row("deposit"))
                remove.Parameters.AddWithValue("@Category", row("Category"))
                remove.Parameters.AddWithValue("@cleared", row("cleared"))
                remove.Parameters.AddWithValue("@Date", row("Date"))
                remove.Parameters.AddWithValue("@payee", row("payee"))
                remove.Parameters.AddWithValue("@accountid", row("accountid"))
                remove.ExecuteNonQuery()
            End Using
            ' k keeps counting from wherever floor left it. For example, 12 floor rows followed by
            ' 5 accounting rows shows "Status: 17 records copied...".
            k = k + 1
        Next
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."

        ' As in floor, the source is emptied only once every row is in SQLite, so a failed insert
        ' leaves the Access accounting rows in place.
        rs = (cn.Execute("DELETE FROM accounting"))
        cn.Close()


        rs = Nothing
        cmd = Nothing
        cn = Nothing
        lreader.Close()
        dbcon.Close()
        Finally
            If lreader IsNot Nothing Then lreader.Close()
            dbcon.Close()
            If cn IsNot Nothing AndAlso cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
        End Try

        MsgBox("Table 17 of 28 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        accountingtemp()
    End Sub
    ''' <summary>
    ''' Touches neither database. It only shows the table-18 confirmation and passes control on to
    ''' cashbalance.
    ''' </summary>
    Private Sub accountingtemp()

        MsgBox("Table 18 of 28 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        cashbalance()
    End Sub
    ''' <summary>
    ''' Copies cashbalance, ten coin columns and ten bill columns, after emptying the SQLite table.
    ''' The Access cashbalance table is only read here, so running it again reproduces the same
    ''' target contents.
    ''' </summary>
    Private Sub cashbalance()

        Dim strcn As String

        Dim cn As ADODB.Connection
        cn = New ADODB.Connection()
        Dim cmd As ADODB.Command
        cmd = New ADODB.Command()
        Dim lreader As System.Data.SQLite.SQLiteDataReader
        Dim dbcon As System.Data.SQLite.SQLiteConnection
        Dim rs As ADODB.Recordset
        Dim dt As DataTable
        rs = New ADODB.Recordset
        dbcon = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")

        Dim MyCommand As System.Data.SQLite.SQLiteCommand = New System.Data.SQLite.SQLiteCommand("SELECT * FROM cashbalance", dbcon)
        dbcon.Open()
        Try
        lreader = MyCommand.ExecuteReader()

        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"

        cn.Open(strcn, "", "", -1)
        rs = cn.Execute("SELECT * FROM cashbalance")

        dt = New DataTable()
        Using da As New OleDbDataAdapter()
            da.Fill(dt, rs)
        End Using
        ' The target is cleared only once the Access rows are read, so if opening or reading the
        ' Access file fails, SQLite cashbalance keeps its rows.
        MyCommand = New System.Data.SQLite.SQLiteCommand("DELETE FROM cashbalance", dbcon)
        MyCommand.ExecuteNonQuery()

        For Each row As DataRow In dt.Rows

            ' Each of the 20 placeholders is filled from the same-named column of the current row,
            ' one parameter per column.
            Using remove As New System.Data.SQLite.SQLiteCommand("INSERT INTO cashbalance (coin1,coin2,coin3,coin4,coin5,coin6,coin7,coin8,coin9,coin10,bill1,bill2,bill3,bill4,bill5,bill6,bill7,bill8,bill9,bill10) VALUES (@coin1, @coin2, @coin3, @coin4, @coin5, @coin6, @coin7, @coin8, @coin9, @coin10, @bill1, @bill2, @bill3, @bill4, @bill5, @bill6, @bill7, @bill8, @bill9, @bill10)", dbcon)
                remove.Parameters.AddWithValue("@coin1", row("coin1"))
                remove.Parameters.AddWithValue("@coin2", row("coin2"))
                remove.Parameters.AddWithValue("@coin3", row("coin3"))
                remove.Parameters.AddWithValue("@coin4", row("coin4"))
                remove.Parameters.AddWithValue("@coin5", row("coin5"))
                remove.Parameters.AddWithValue("@coin6", row("coin6"))
                remove.Parameters.AddWithValue("@coin7", row("coin7"))
                remove.Parameters.AddWithValue("@coin8", row("coin8"))
                remove.Parameters.AddWithValue("@coin9", row("coin9"))
                remove.Parameters.AddWithValue("@coin10", row("coin10"))
                remove.Parameters.AddWithValue("@bill1", row("bill1"))
                remove.Parameters.AddWithValue("@bill2", row("bill2"))
                remove.Parameters.AddWithValue("@bill3", row("bill3"))
                remove.Parameters.AddWithValue("@bill4", row("bill4"))
                remove.Parameters.AddWithValue("@bill5", row("bill5"))
                remove.Parameters.AddWithValue("@bill6", row("bill6"))
                remove.Parameters.AddWithValue("@bill7", row("bill7"))
                remove.Parameters.AddWithValue("@bill8", row("bill8"))
                remove.Parameters.AddWithValue("@bill9", row("bill9"))
                remove.Parameters.AddWithValue("@bill10", row("bill10"))



                remove.ExecuteNonQuery()
            End Using
            ' The count covers only rows whose insert returned without an exception, because k is
            ' incremented after ExecuteNonQuery.
            k = k + 1
        Next
        Label11.Text = "Status: " & k & " records copied..."


        ' The Access connection is closed with no delete, so the source cashbalance rows remain.
        cn.Close()


        rs = Nothing
        cmd = Nothing
        cn = Nothing
        ' The SQLite reader is closed before its connection, following the same order as the other
        ' table methods.
        lreader.Close()
        dbcon.Close()
        Catch
            If lreader IsNot Nothing Then lreader.Close()
            If cn IsNot Nothing AndAlso cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
            dbcon.Close()
            Throw
        End Try

        MsgBox("Table 19 of 28 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        mainsubmenubuttons()
    End Sub
    ''' <summary>
    ''' Copies the eight button columns of mainsubmenubuttons from Access into a freshly cleared
    ''' SQLite table. It leaves the Access table untouched and then calls refunds.
    ''' </summary>
    Private Sub mainsubmenubuttons()

        Dim strcn As String

        Dim cn As ADODB.Connection
        cn = New ADODB.Connection()
        Dim cmd As ADODB.Command
        cmd = New ADODB.Command()
        Dim lreader As System.Data.SQLite.SQLiteDataReader
        Dim dbcon As System.Data.SQLite.SQLiteConnection
        Dim rs As ADODB.Recordset
        Dim dt As DataTable
        rs = New ADODB.Recordset
        dbcon = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321")

        Dim MyCommand As System.Data.SQLite.SQLiteCommand = New System.Data.SQLite.SQLiteCommand("SELECT * FROM mainsubmenubuttons", dbcon)
        dbcon.Open()
        Try
        lreader = MyCommand.ExecuteReader()

        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"

        cn.Open(strcn, "", "", -1)
        rs = cn.Execute("SELECT * FROM mainsubmenubuttons")

        dt = New DataTable()
        Using da As New OleDbDataAdapter()
            da.Fill(dt, rs)
        End Using
        ' Clearing the target first means the SQLite table ends up holding exactly the Access rows
        ' after each run.
        MyCommand = New System.Data.SQLite.SQLiteCommand("DELETE FROM mainsubmenubuttons", dbcon)
        MyCommand.ExecuteNonQuery()

        For Each row As DataRow In dt.Rows

            ' Column and parameter names match one to one, so adding a button column means
            ' changing this statement and adding one more AddWithValue line.
            Using remove As New System.Data.SQLite.SQLiteCommand("INSERT INTO mainsubmenubuttons (button1,button2,button3,button4,button5,button6,button7,button8) VALUES (@button1, @button2, @button3, @button4, @button5, @button6, @button7, @button8)", dbcon)
                remove.Parameters.AddWithValue("@button1", row("button1"))
                remove.Parameters.AddWithValue("@button2", row("button2"))
                remove.Parameters.AddWithValue("@button3", row("button3"))
                remove.Parameters.AddWithValue("@button4", row("button4"))
                remove.Parameters.AddWithValue("@button5", row("button5"))
                remove.Parameters.AddWithValue("@button6", row("button6"))
                remove.Parameters.AddWithValue("@button7", row("button7"))
                remove.Parameters.AddWithValue("@button8", row("button8"))

                remove.ExecuteNonQuery()
            End Using
            k = k + 1
        Next
        ' The label shows the total across all earlier tables plus this one, not just the button
        ' rows.
        Label11.Text = "Status: " & k & " records copied..."


        ' Only a close follows, so the Access source keeps its mainsubmenubuttons rows for any
        ' later run.
        cn.Close()


        rs = Nothing
        cmd = Nothing
        cn = Nothing
        lreader.Close()
        dbcon.Close()
        Catch
            If lreader IsNot Nothing Then lreader.Close()
            If cn IsNot Nothing AndAlso cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
            dbcon.Close()
            Throw
        End Try

        ' Like the other confirmations, this box blocks until dismissed, and only then does the
        ' chain continue.
        MsgBox("Table 20 of 28 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        ' Control passes to refunds, the next step in the chain, while this method's connections
        ' are already closed.
        refunds()
    End Sub
End Class
