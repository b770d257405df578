Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Management
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.SqlServerCe
Imports System.Data.SQLite
Imports ADODB
Imports DAO
Imports System.Math
Imports Microsoft.VisualBasic.FileIO

Partial Friend Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves every CouponLines row from the password-protected Access file rm.pos into RM.db3 and
    ''' then empties the Access table. It ends by calling CouponsACCDB, which chains on to
    ''' CouponTimeACCDB and AppointmentsSetupACCDB, so the tables always move in that fixed order
    ''' with each call nested inside the previous one. The SQLite CouponLines table is not cleared
    ''' first, so rows already there are kept and the copied rows are added after them.
    ''' </summary>
    Private Sub CouponLinesACCDB()
        Dim myaccessconn4 As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteconn As SQLiteConnection
        Dim dr As OleDbDataReader
        Dim mycmd As OleDbCommand = New OleDbCommand("SELECT * FROM CouponLines", myaccessconn4)
        Dim mycmd2 As OleDbCommand = New OleDbCommand("DELETE FROM CouponLines", myaccessconn4)

        myaccessconn4.Open()
        Try
        ' The reader stays open for the whole copy and is closed just before the Access DELETE
        ' below runs on the same connection.
        dr = mycmd.ExecuteReader()
        sqliteconn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteconn.Open()
        Dim tx As SQLiteTransaction = sqliteconn.BeginTransaction()

        While dr.Read

            ' A fresh command is built for each row. Each parameter takes the value of the reader
            ' column with the same name, so a column missing from the Access table raises an
            ' exception on the first row.
            Using sqlitecmd = New SQLiteCommand("INSERT INTO CouponLines (cpnname, [lineNo], lntext, fntsize, fntcolor, fntstyle, fnteffect, fntname, txtalignment, LineSpacing) VALUES (@cpnname, @lineNo, @lntext, @fntsize, @fntcolor, @fntstyle, @fnteffect, @fntname, @txtalignment, @LineSpacing)", sqliteconn)
                sqlitecmd.Parameters.AddWithValue("@cpnname", dr("cpnname"))
                sqlitecmd.Parameters.AddWithValue("@lineNo", dr("lineNo"))
                sqlitecmd.Parameters.AddWithValue("@lntext", dr("lntext"))
                sqlitecmd.Parameters.AddWithValue("@fntsize", dr("fntsize"))
                sqlitecmd.Parameters.AddWithValue("@fntcolor", dr("fntcolor"))
                sqlitecmd.Parameters.AddWithValue("@fntstyle", dr("fntstyle"))
                sqlitecmd.Parameters.AddWithValue("@fnteffect", dr("fnteffect"))
                sqlitecmd.Parameters.AddWithValue("@fntname", dr("fntname"))
                sqlitecmd.Parameters.AddWithValue("@txtalignment", dr("txtalignment"))
                sqlitecmd.Parameters.AddWithValue("@LineSpacing", dr("LineSpacing"))

                sqlitecmd.ExecuteNonQuery()
            End Using

            ' Counted only after ExecuteNonQuery returns, so a failed insert is never counted.
            k += 1
        End While
        tx.Commit()

        ' The label is set once, after the loop ends, so it shows no progress while rows are being
        ' copied.
        Label11.Text = "Status: " & k & " records copied..."


        ' The Access rows are deleted only after every row has been inserted. If an insert throws,
        ' this line is never reached and the old table keeps its data.
        dr.Close()
        mycmd2.ExecuteNonQuery()
        Finally
        If dr IsNot Nothing Then dr.Close()
        myaccessconn4.Close()
        If sqliteconn IsNot Nothing Then sqliteconn.Close()
        End Try

        MsgBox("Table 33 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' Called only after this table's connections are closed, so each step opens its own fresh
        ' connections.
        CouponsACCDB()

    End Sub
    ''' <summary>
    ''' Same copy-then-delete pattern as CouponLinesACCDB, except that the SQLite Coupons table is
    ''' emptied first when Access has coupon rows, so they replace the coupons instead of adding
    ''' duplicate rows. An emptied Access table, as a rerun finds it, leaves the SQLite rows as they
    ''' are.
    ''' </summary>
    Private Sub CouponsACCDB()
        Dim myaccessconn4 As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteconn As SQLiteConnection
        Dim dr As OleDbDataReader
        Dim mycmd As OleDbCommand = New OleDbCommand("SELECT * FROM Coupons", myaccessconn4)
        Dim sqlitecmd As SQLiteCommand
        Dim mycmd2 As OleDbCommand = New OleDbCommand("DELETE FROM Coupons", myaccessconn4)

        myaccessconn4.Open()
        Try
        dr = mycmd.ExecuteReader()
        sqliteconn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteconn.Open()
        'Clean the Coupons table before pasting the contents
        sqlitecmd = New SQLiteCommand("DELETE FROM Coupons", sqliteconn)
        ' Runs before the reader loop, and only when the Access table has rows, so an emptied
        ' Access table, as a rerun finds it, leaves the SQLite rows as they are.
        If dr.HasRows Then sqlitecmd.ExecuteNonQuery()

        While dr.Read

            Using sqliteinsert = New SQLiteCommand("INSERT INTO Coupons (cpncode, brcdfntsize, pricedscnt, percentagedscnt, barcodeAlignment, cpnname) VALUES (@cpncode, @brcdfntsize, @pricedscnt, @percentagedscnt, @barcodeAlignment, @cpnname)", sqliteconn)
                sqliteinsert.Parameters.AddWithValue("@cpncode", dr("cpncode"))
                sqliteinsert.Parameters.AddWithValue("@brcdfntsize", dr("brcdfntsize"))
                sqliteinsert.Parameters.AddWithValue("@pricedscnt", dr("pricedscnt"))
                sqliteinsert.Parameters.AddWithValue("@percentagedscnt", dr("percentagedscnt"))
                sqliteinsert.Parameters.AddWithValue("@barcodeAlignment", dr("barcodeAlignment"))
                sqliteinsert.Parameters.AddWithValue("@cpnname", dr("cpnname"))
                sqliteinsert.ExecuteNonQuery()
            End Using

            k += 1
        End While

        Label11.Text = "Status: " & k & " records copied..."

        dr.Close()
        mycmd2.ExecuteNonQuery()
        Finally
        If dr IsNot Nothing Then dr.Close()
        myaccessconn4.Close()
        If sqliteconn IsNot Nothing Then sqliteconn.Close()
        End Try

        MsgBox("Table 34 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        CouponTimeACCDB()

    End Sub
    ''' <summary>
    ''' Copies the code and time pairs of CouponTime. Like CouponLines, it appends to the SQLite
    ''' table without clearing it, then empties the Access table.
    ''' </summary>
    Private Sub CouponTimeACCDB()
        Dim myaccessconn4 As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteconn As SQLiteConnection
        Dim dr As OleDbDataReader
        Dim mycmd As OleDbCommand = New OleDbCommand("SELECT * FROM CouponTime", myaccessconn4)
        Dim mycmd2 As OleDbCommand = New OleDbCommand("DELETE FROM CouponTime", myaccessconn4)

        myaccessconn4.Open()
        Try
        dr = mycmd.ExecuteReader()
        sqliteconn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteconn.Open()
        Dim tx As SQLiteTransaction = sqliteconn.BeginTransaction()

        While dr.Read

            Using sqlitecmd = New SQLiteCommand("INSERT INTO CouponTime (cpncode,cpntime) VALUES (@cpncode,@cpntime)", sqliteconn)
                sqlitecmd.Parameters.AddWithValue("@cpncode", dr("cpncode"))
                sqlitecmd.Parameters.AddWithValue("@cpntime", dr("cpntime"))
                sqlitecmd.ExecuteNonQuery()
            End Using
            k += 1
        End While
        tx.Commit()

        Label11.Text = "Status: " & k & " records copied..."

        dr.Close()
        mycmd2.ExecuteNonQuery()
        Finally
        If dr IsNot Nothing Then dr.Close()
        myaccessconn4.Close()
        If sqliteconn IsNot Nothing Then sqliteconn.Close()
        End Try

        MsgBox("Table 35 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        AppointmentsSetupACCDB()

    End Sub

    ''' <summary>
    ''' Last table in the chain. It clears and refills the SQLite AppointmentsSetup table from
    ''' Access (an emptied Access table, as a rerun finds it, leaves the SQLite rows as they are),
    ''' then empties the Access table. Instead of a per-table message it runs the two
    ''' upgrade routines, reports completion and restarts the application.
    ''' </summary>
    Private Sub AppointmentsSetupACCDB()
        Dim myaccessconn4 As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim sqliteconn As SQLiteConnection
        Dim dr As OleDbDataReader
        Dim mycmd As OleDbCommand = New OleDbCommand("SELECT * FROM AppointmentsSetup", myaccessconn4)
        Dim sqlitecmd As SQLiteCommand
        Dim mycmd2 As OleDbCommand = New OleDbCommand("DELETE FROM AppointmentsSetup", myaccessconn4)

        myaccessconn4.Open()
        Try
        dr = mycmd.ExecuteReader()
        sqliteconn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sqliteconn.Open()
        'Clean the AppointmentsSetup table before pasting the contents
        sqlitecmd = New SQLiteCommand("DELETE FROM AppointmentsSetup", sqliteconn)
        ' Emptying the target first means only the copied TimeFrom and TimeTo rows remain
        ' afterwards; skipped when the Access table is empty.
        If dr.HasRows Then sqlitecmd.ExecuteNonQuery()

        While dr.Read

            Using sqliteinsert = New SQLiteCommand("INSERT INTO AppointmentsSetup (TimeFrom,TimeTo) VALUES (@TimeFrom,@TimeTo)", sqliteconn)
                sqliteinsert.Parameters.AddWithValue("@TimeFrom", dr("TimeFrom"))
                sqliteinsert.Parameters.AddWithValue("@TimeTo", dr("TimeTo"))
                sqliteinsert.ExecuteNonQuery()
            End Using

            k += 1
        End While

        Label11.Text = "Status: " & k & " records copied..."

        dr.Close()
        mycmd2.ExecuteNonQuery()
        Finally
        If dr IsNot Nothing Then dr.Close()
        myaccessconn4.Close()
        If sqliteconn IsNot Nothing Then sqliteconn.Close()
        End Try


        ' Both routines run only after every table has been copied and all the connections above
        ' are closed.
        UpgradeToNewButtons()

        UpgradeSupplyPricesInCrossTable()

        ' The pointer is reset before the modal completion message so the user sees the normal
        ' cursor while the dialog is shown.
        Cursor = Cursors.Default

        MsgBox("Upgrade completed successfully!" & vbLf &
               "The software will restart now, in order for these changes to take effect.", MsgBoxStyle.OkOnly, "Information")

        ' Form1's Button7 click handler is called directly with a Nothing sender, so that handler
        ' must not rely on its sender argument.
        Form1.Button7_Click(Nothing, New System.EventArgs())
        ' Application.Restart shuts this instance down and starts a new one, so no code after this
        ' line in the chain does any useful work.
        Application.Restart()
    End Sub
End Class
