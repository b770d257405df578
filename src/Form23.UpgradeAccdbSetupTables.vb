Partial Friend Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies setup2 from rm.pos into RM.db3 row by row, empties the Access setup2 table, then
    ''' hands off to setup3ACCDB, which calls the next table's method in turn, so the calls nest
    ''' down to floorACCDB.
    ''' </summary>
    Private Sub setup2ACCDB()

        ' Both database files are looked up in the executable's own folder, so they must sit
        ' beside the program when it runs.
        Dim connection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM setup2", connection)
        Dim ReaderX As System.Data.OleDb.OleDbDataReader
        ' Prepared now but only run after the insert loop has finished, so the Access rows are
        ' removed only once every row has been written to SQLite.
        Dim Deletecmd As New System.Data.OleDb.OleDbCommand("DELETE FROM setup2", connection)
        Dim connection2 As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")

        connection.Open()

        Try
        ' A forward-only reader: each row is visible only during its own loop pass and must be
        ' copied before the next Read call.
        ReaderX = cmd.ExecuteReader


        connection2.Open()
        ' Clearing the SQLite table before inserting keeps the copied rows from landing beside
        ' a first set; an emptied Access table, as a rerun finds it, leaves the SQLite rows as
        ' they are.
        Dim cmd2 = New SQLite.SQLiteCommand("DELETE FROM setup2", connection2)
        If ReaderX.HasRows Then cmd2.ExecuteNonQuery()

        While ReaderX.Read()
            ' Lists 36 columns (menu, page, bp1 to bp17, Button1 to Button17); every placeholder
            ' here needs a matching parameter below. A new command is built for each row and
            ' disposed by Using when the pass ends.
            Using cmd5 As New SQLite.SQLiteCommand("INSERT INTO setup2 (menu,page,bp1,bp2,bp3,bp4,bp5,bp6,bp7,bp8,bp9,bp10,bp11,bp12,bp13,bp14,bp15,bp16,bp17,Button1,Button2,Button3,Button4,Button5,Button6,Button7, Button8,Button9,Button10,Button11,Button12,Button13,Button14,Button15,Button16,Button17) VALUES (@menu,@page,@bp1,@bp2,@bp3,@bp4,@bp5,@bp6,@bp7,@bp8,@bp9,@bp10,@bp11,@bp12,@bp13,@bp14,@bp15,@bp16,@bp17,@Button1,@Button2,@Button3,@Button4,@Button5,@Button6,@Button7,@Button8,@Button9,@Button10,@Button11,@Button12,@Button13,@Button14,@Button15,@Button16,@Button17)", connection2)

                ' Each value is taken straight from the Access field, and a DBNull value is passed
                ' on as NULL. A field name that the Access table does not have makes the reader
                ' throw, which stops this table and every table after it.
                cmd5.Parameters.AddWithValue("@menu", ReaderX("menu"))
                cmd5.Parameters.AddWithValue("@page", ReaderX("page"))
                cmd5.Parameters.AddWithValue("@bp1", ReaderX("bp1"))
                cmd5.Parameters.AddWithValue("@bp2", ReaderX("bp2"))
                cmd5.Parameters.AddWithValue("@bp3", ReaderX("bp3"))
                cmd5.Parameters.AddWithValue("@bp4", ReaderX("bp4"))
                cmd5.Parameters.AddWithValue("@bp5", ReaderX("bp5"))
                cmd5.Parameters.AddWithValue("@bp6", ReaderX("bp6"))
                cmd5.Parameters.AddWithValue("@bp7", ReaderX("bp7"))
                cmd5.Parameters.AddWithValue("@bp8", ReaderX("bp8"))
                cmd5.Parameters.AddWithValue("@bp9", ReaderX("bp9"))
                cmd5.Parameters.AddWithValue("@bp10", ReaderX("bp10"))
                cmd5.Parameters.AddWithValue("@bp11", ReaderX("bp11"))
                cmd5.Parameters.AddWithValue("@bp12", ReaderX("bp12"))
                cmd5.Parameters.AddWithValue("@bp13", ReaderX("bp13"))
                cmd5.Parameters.AddWithValue("@bp14", ReaderX("bp14"))
                cmd5.Parameters.AddWithValue("@bp15", ReaderX("bp15"))
                cmd5.Parameters.AddWithValue("@bp16", ReaderX("bp16"))
                cmd5.Parameters.AddWithValue("@bp17", ReaderX("bp17"))

                cmd5.Parameters.AddWithValue("@Button1", ReaderX("Button1"))
                cmd5.Parameters.AddWithValue("@Button2", ReaderX("Button2"))
                cmd5.Parameters.AddWithValue("@Button3", ReaderX("Button3"))
                cmd5.Parameters.AddWithValue("@Button4", ReaderX("Button4"))
                cmd5.Parameters.AddWithValue("@Button5", ReaderX("Button5"))
                cmd5.Parameters.AddWithValue("@Button6", ReaderX("Button6"))
                cmd5.Parameters.AddWithValue("@Button7", ReaderX("Button7"))
                cmd5.Parameters.AddWithValue("@Button8", ReaderX("Button8"))
                cmd5.Parameters.AddWithValue("@Button9", ReaderX("Button9"))
                cmd5.Parameters.AddWithValue("@Button10", ReaderX("Button10"))
                cmd5.Parameters.AddWithValue("@Button11", ReaderX("Button11"))
                cmd5.Parameters.AddWithValue("@Button12", ReaderX("Button12"))
                cmd5.Parameters.AddWithValue("@Button13", ReaderX("Button13"))
                cmd5.Parameters.AddWithValue("@Button14", ReaderX("Button14"))
                cmd5.Parameters.AddWithValue("@Button15", ReaderX("Button15"))
                cmd5.Parameters.AddWithValue("@Button16", ReaderX("Button16"))
                cmd5.Parameters.AddWithValue("@Button17", ReaderX("Button17"))

                ' No transaction is opened around the loop, so SQLite commits each row as its own
                ' statement.
                cmd5.ExecuteNonQuery()
            End Using


            ' Counted only after the insert has succeeded, so a row that throws is not added to
            ' the total.
            k += 1

        End While
        ' Updated once per table, after its loop; the modal MsgBox that follows keeps the window
        ' repainting, so the new count appears while the message is up.
        Label11.Text = "Status: " & k & " records copied..."

        ' Empties the Access setup2 table, so once a run has finished, running it again reads no
        ' rows from it.
        ReaderX.Close()
        Deletecmd.ExecuteNonQuery()
        Finally
        If ReaderX IsNot Nothing Then ReaderX.Close()
        connection.Close()
        connection2.Close()
        End Try


        ' The next table does not start until the user closes this box.
        MsgBox("Table 18 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Called from inside this method instead of after it returns, so an exception in any later
        ' table also unwinds through here.
        setup3ACCDB()

    End Sub

    ''' <summary>
    ''' Same steps as setup2ACCDB for setup3, with 18 columns: menu, page and bp1 to bp16.
    ''' </summary>
    Private Sub setup3ACCDB()


        Dim connection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM setup3", connection)
        Dim ReaderX As System.Data.OleDb.OleDbDataReader
        ' As in every method here, this runs only after the whole table has been copied.
        Dim Deletecmd As New System.Data.OleDb.OleDbCommand("DELETE FROM setup3", connection)
        Dim connection2 As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")

        connection.Open()

        Try
        ReaderX = cmd.ExecuteReader


        connection2.Open()
        ' Clears the SQLite setup3 table first, so only the rows copied now remain in it; an
        ' emptied Access table, as a rerun finds it, leaves the SQLite rows as they are.
        Dim cmd2 = New SQLite.SQLiteCommand("DELETE FROM setup3", connection2)
        If ReaderX.HasRows Then cmd2.ExecuteNonQuery()

        While ReaderX.Read()
            ' 18 placeholders; each one is filled by an AddWithValue call below with the same
            ' name.
            Using cmd5 As New SQLite.SQLiteCommand("INSERT INTO setup3 (menu,page,bp1,bp2,bp3,bp4,bp5,bp6,bp7,bp8,bp9,bp10,bp11,bp12,bp13,bp14,bp15,bp16) VALUES (@menu, @page, @bp1, @bp2, @bp3, @bp4, @bp5, @bp6, @bp7, @bp8, @bp9, @bp10, @bp11, @bp12, @bp13, @bp14, @bp15, @bp16)", connection2)

                cmd5.Parameters.AddWithValue("@menu", ReaderX("menu"))
                cmd5.Parameters.AddWithValue("@page", ReaderX("page"))
                cmd5.Parameters.AddWithValue("@bp1", ReaderX("bp1"))
                cmd5.Parameters.AddWithValue("@bp2", ReaderX("bp2"))
                cmd5.Parameters.AddWithValue("@bp3", ReaderX("bp3"))
                cmd5.Parameters.AddWithValue("@bp4", ReaderX("bp4"))
                cmd5.Parameters.AddWithValue("@bp5", ReaderX("bp5"))
                cmd5.Parameters.AddWithValue("@bp6", ReaderX("bp6"))
                cmd5.Parameters.AddWithValue("@bp7", ReaderX("bp7"))
                cmd5.Parameters.AddWithValue("@bp8", ReaderX("bp8"))
                cmd5.Parameters.AddWithValue("@bp9", ReaderX("bp9"))
                cmd5.Parameters.AddWithValue("@bp10", ReaderX("bp10"))
                cmd5.Parameters.AddWithValue("@bp11", ReaderX("bp11"))
                cmd5.Parameters.AddWithValue("@bp12", ReaderX("bp12"))
                cmd5.Parameters.AddWithValue("@bp13", ReaderX("bp13"))
                cmd5.Parameters.AddWithValue("@bp14", ReaderX("bp14"))
                cmd5.Parameters.AddWithValue("@bp15", ReaderX("bp15"))
                cmd5.Parameters.AddWithValue("@bp16", ReaderX("bp16"))

                cmd5.ExecuteNonQuery()
            End Using

            ' Adds to the count left by setup2ACCDB instead of starting again from zero.
            k += 1

        End While
        Label11.Text = "Status: " & k & " records copied..."

        ' Runs on the same OLE DB connection, so the reader on it is closed first.
        ReaderX.Close()
        Deletecmd.ExecuteNonQuery()
        Finally
        If ReaderX IsNot Nothing Then ReaderX.Close()
        connection.Close()
        connection2.Close()
        End Try

        MsgBox("Table 19 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Continues the chain with setup4.
        setup4ACCDB()

    End Sub


    ''' <summary>
    ''' Copies setup4, whose 26 columns are menu, page and Button1 to Button24, with the same clear,
    ''' insert, delete and hand-off steps.
    ''' </summary>
    Private Sub setup4ACCDB()


        Dim connection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM setup4", connection)
        Dim ReaderX As System.Data.OleDb.OleDbDataReader
        Dim Deletecmd As New System.Data.OleDb.OleDbCommand("DELETE FROM setup4", connection)
        Dim connection2 As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")

        connection.Open()

        Try
        ReaderX = cmd.ExecuteReader


        connection2.Open()
        ' Emptied only when Access has setup4 rows; an emptied Access table, as a rerun finds
        ' it, leaves the SQLite rows as they are.
        Dim cmd2 = New SQLite.SQLiteCommand("DELETE FROM setup4", connection2)
        If ReaderX.HasRows Then cmd2.ExecuteNonQuery()

        While ReaderX.Read()
            ' 2 + 24 = 26 columns; adding a column means changing this list, the VALUES list and
            ' the parameters together.
            Using cmd5 As New SQLite.SQLiteCommand("INSERT INTO setup4 (menu,page,Button1,Button2,Button3,Button4,Button5,Button6,Button7,Button8,Button9,Button10,Button11,Button12,Button13,Button14,Button15,Button16,Button17,Button18,Button19,Button20,Button21,Button22,Button23,Button24) VALUES (@menu, @page, @Button1, @Button2, @Button3, @Button4, @Button5, @Button6, @Button7, @Button8, @Button9, @Button10, @Button11, @Button12, @Button13, @Button14, @Button15, @Button16, @Button17, @Button18, @Button19, @Button20, @Button21, @Button22, @Button23, @Button24)", connection2)
                cmd5.Parameters.AddWithValue("@menu", ReaderX("menu"))
                cmd5.Parameters.AddWithValue("@page", ReaderX("page"))
                cmd5.Parameters.AddWithValue("@Button1", ReaderX("Button1"))
                cmd5.Parameters.AddWithValue("@Button2", ReaderX("Button2"))
                cmd5.Parameters.AddWithValue("@Button3", ReaderX("Button3"))
                cmd5.Parameters.AddWithValue("@Button4", ReaderX("Button4"))
                cmd5.Parameters.AddWithValue("@Button5", ReaderX("Button5"))
                cmd5.Parameters.AddWithValue("@Button6", ReaderX("Button6"))
                cmd5.Parameters.AddWithValue("@Button7", ReaderX("Button7"))
                cmd5.Parameters.AddWithValue("@Button8", ReaderX("Button8"))
                cmd5.Parameters.AddWithValue("@Button9", ReaderX("Button9"))
                cmd5.Parameters.AddWithValue("@Button10", ReaderX("Button10"))
                cmd5.Parameters.AddWithValue("@Button11", ReaderX("Button11"))
                cmd5.Parameters.AddWithValue("@Button12", ReaderX("Button12"))
                cmd5.Parameters.AddWithValue("@Button13", ReaderX("Button13"))
                cmd5.Parameters.AddWithValue("@Button14", ReaderX("Button14"))
                cmd5.Parameters.AddWithValue("@Button15", ReaderX("Button15"))
                cmd5.Parameters.AddWithValue("@Button16", ReaderX("Button16"))
                cmd5.Parameters.AddWithValue("@Button17", ReaderX("Button17"))
                cmd5.Parameters.AddWithValue("@Button18", ReaderX("Button18"))
                cmd5.Parameters.AddWithValue("@Button19", ReaderX("Button19"))
                cmd5.Parameters.AddWithValue("@Button20", ReaderX("Button20"))
                cmd5.Parameters.AddWithValue("@Button21", ReaderX("Button21"))
                cmd5.Parameters.AddWithValue("@Button22", ReaderX("Button22"))
                cmd5.Parameters.AddWithValue("@Button23", ReaderX("Button23"))
                cmd5.Parameters.AddWithValue("@Button24", ReaderX("Button24"))
                cmd5.ExecuteNonQuery()
            End Using


            ' Total after this table is the sum of the rows from setup2 to setup4.
            k += 1

        End While
        Label11.Text = "Status: " & k & " records copied..."

        ' Clears setup4 in the Access file once its rows are in RM.db3.
        ReaderX.Close()
        Deletecmd.ExecuteNonQuery()
        Finally
        If ReaderX IsNot Nothing Then ReaderX.Close()
        connection.Close()
        connection2.Close()
        End Try

        MsgBox("Table 20 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Moves on to setup5.
        setup5ACCDB()

    End Sub

    ''' <summary>
    ''' Copies setup5, which has only menu, page and Bp17 to Bp24 (10 columns), using the same
    ''' steps.
    ''' </summary>
    Private Sub setup5ACCDB()


        Dim connection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM setup5", connection)
        Dim ReaderX As System.Data.OleDb.OleDbDataReader
        Dim Deletecmd As New System.Data.OleDb.OleDbCommand("DELETE FROM setup5", connection)
        Dim connection2 As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")

        connection.Open()

        Try
        ReaderX = cmd.ExecuteReader


        connection2.Open()
        ' The SQLite setup5 table is emptied before the copy when Access has setup5 rows; an
        ' emptied Access table, as a rerun finds it, leaves the SQLite rows as they are.
        Dim cmd2 = New SQLite.SQLiteCommand("DELETE FROM setup5", connection2)
        If ReaderX.HasRows Then cmd2.ExecuteNonQuery()

        While ReaderX.Read()
            ' 10 placeholders: @menu, @page and @Bp17 to @Bp24, added below under the same names.
            Using cmd5 As New SQLite.SQLiteCommand("INSERT INTO setup5 (menu,page,Bp17,Bp18,Bp19,Bp20,Bp21,Bp22,Bp23,Bp24) VALUES (@menu, @page, @Bp17, @Bp18, @Bp19, @Bp20, @Bp21, @Bp22, @Bp23, @Bp24)", connection2)

                cmd5.Parameters.AddWithValue("@menu", ReaderX("menu"))
                cmd5.Parameters.AddWithValue("@page", ReaderX("page"))
                ' Reads the Access fields by their lowercase names bp17 to bp24.
                cmd5.Parameters.AddWithValue("@Bp17", ReaderX("bp17"))
                cmd5.Parameters.AddWithValue("@Bp18", ReaderX("bp18"))
                cmd5.Parameters.AddWithValue("@Bp19", ReaderX("bp19"))
                cmd5.Parameters.AddWithValue("@Bp20", ReaderX("bp20"))
                cmd5.Parameters.AddWithValue("@Bp21", ReaderX("bp21"))
                cmd5.Parameters.AddWithValue("@Bp22", ReaderX("bp22"))
                cmd5.Parameters.AddWithValue("@Bp23", ReaderX("bp23"))
                cmd5.Parameters.AddWithValue("@Bp24", ReaderX("bp24"))

                cmd5.ExecuteNonQuery()
            End Using

            ' Counted per setup5 row, on top of the earlier tables' rows.
            k += 1

        End While
        Label11.Text = "Status: " & k & " records copied..."

        ' Deletes the copied rows from the Access setup5 table.
        ReaderX.Close()
        Deletecmd.ExecuteNonQuery()
        Finally
        If ReaderX IsNot Nothing Then ReaderX.Close()
        connection.Close()
        connection2.Close()
        End Try

        MsgBox("Table 21 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Hands off to setup6.
        setup6ACCDB()

    End Sub

    ''' <summary>
    ''' Copies setup6, a table of date and receipt settings with 9 columns, using the same pattern;
    ''' it is the last table cleared on the SQLite side before its copy.
    ''' </summary>
    Private Sub setup6ACCDB()


        Dim connection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM setup6", connection)
        Dim ReaderX As System.Data.OleDb.OleDbDataReader
        Dim Deletecmd As New System.Data.OleDb.OleDbCommand("DELETE FROM setup6", connection)
        Dim connection2 As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")

        connection.Open()

        Try
        ReaderX = cmd.ExecuteReader


        connection2.Open()
        ' Emptied first so the target ends up with only the rows read from Access; an emptied
        ' Access table, as a rerun finds it, leaves the SQLite rows as they are.
        Dim cmd2 = New SQLite.SQLiteCommand("DELETE FROM setup6", connection2)
        If ReaderX.HasRows Then cmd2.ExecuteNonQuery()

        While ReaderX.Read()
            ' Unlike the menu tables, there is no menu or page column here; each of the 9 columns
            ' is named the same in both databases.
            Using cmd5 As New SQLite.SQLiteCommand("INSERT INTO setup6 (DateFormat,PostTaxInsertion,ReceiptFontName,ReceiptFontSize,ReceiptLogo,ReceiptBarcode,ReceiptCustomerName,ReceiptCustomerAddress,ReceiptCustomerPhone) VALUES (@DateFormat, @PostTaxInsertion, @ReceiptFontName, @ReceiptFontSize, @ReceiptLogo, @ReceiptBarcode, @ReceiptCustomerName, @ReceiptCustomerAddress, @ReceiptCustomerPhone)", connection2)

                cmd5.Parameters.AddWithValue("@DateFormat", ReaderX("DateFormat"))
                cmd5.Parameters.AddWithValue("@PostTaxInsertion", ReaderX("PostTaxInsertion"))
                cmd5.Parameters.AddWithValue("@ReceiptFontName", ReaderX("ReceiptFontName"))
                cmd5.Parameters.AddWithValue("@ReceiptFontSize", ReaderX("ReceiptFontSize"))
                ' Whatever the Access field holds is passed through as it is, with no conversion
                ' before binding.
                cmd5.Parameters.AddWithValue("@ReceiptLogo", ReaderX("ReceiptLogo"))
                cmd5.Parameters.AddWithValue("@ReceiptBarcode", ReaderX("ReceiptBarcode"))
                cmd5.Parameters.AddWithValue("@ReceiptCustomerName", ReaderX("ReceiptCustomerName"))
                cmd5.Parameters.AddWithValue("@ReceiptCustomerAddress", ReaderX("ReceiptCustomerAddress"))
                cmd5.Parameters.AddWithValue("@ReceiptCustomerPhone", ReaderX("ReceiptCustomerPhone"))

                cmd5.ExecuteNonQuery()
            End Using

            ' Each settings row copied adds one to the shared total.
            k += 1

        End While
        Label11.Text = "Status: " & k & " records copied..."

        ' Clears setup6 in rm.pos after the copy.
        ReaderX.Close()
        Deletecmd.ExecuteNonQuery()
        Finally
        If ReaderX IsNot Nothing Then ReaderX.Close()
        connection.Close()
        connection2.Close()
        End Try

        MsgBox("Table 22 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' The waiting list is copied next.
        waitlistACCDB()

    End Sub


    ''' <summary>
    ''' Copies the waiting list (Date1, Time1, Name, Comments) and then empties it in Access. Unlike
    ''' the methods above, it never clears the SQLite waitlist table first.
    ''' </summary>
    Private Sub waitlistACCDB()


        Dim connection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\rm.pos;Jet OLEDB:Database Password=rm321;")
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM waitlist", connection)
        Dim ReaderX As System.Data.OleDb.OleDbDataReader
        Dim Deletecmd As New System.Data.OleDb.OleDbCommand("DELETE FROM waitlist", connection)
        Dim connection2 As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")

        connection.Open()

        Try
        ReaderX = cmd.ExecuteReader


        ' No DELETE is run on this connection, so rows that RM.db3 already holds in waitlist are
        ' kept.
        connection2.Open()
        Dim tx As SQLite.SQLiteTransaction = connection2.BeginTransaction()


        ' Every Access row is appended to the SQLite waitlist table, after any rows it already
        ' had.
        While ReaderX.Read()
            Using cmd5 As New SQLite.SQLiteCommand("INSERT INTO waitlist (Date1,Time1,Name,Comments) VALUES (@Date1, @Time1, @Name, @Comments)", connection2)

                ' Date and time are copied as whatever values the reader returns, with no
                ' formatting.
                cmd5.Parameters.AddWithValue("@Date1", ReaderX("Date1"))
                cmd5.Parameters.AddWithValue("@Time1", ReaderX("Time1"))
                cmd5.Parameters.AddWithValue("@Name", ReaderX("Name"))
                cmd5.Parameters.AddWithValue("@Comments", ReaderX("Comments"))

                cmd5.ExecuteNonQuery()
            End Using

            ' The count now covers setup2 through waitlist.
            k += 1

        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."

        ' Once this runs, the waiting list exists only in RM.db3.
        ReaderX.Close()
        Deletecmd.ExecuteNonQuery()
        Finally
        If ReaderX IsNot Nothing Then ReaderX.Close()
        connection.Close()
        connection2.Close()
        End Try

        MsgBox("Table 23 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Continues the chain with the floor table.
        floorACCDB()

    End Sub


End Class
