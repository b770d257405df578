Imports Newtonsoft.Json
Imports System.Data.SQLite
Imports System.Data.OleDb
Imports System.Data.SqlServerCe
Partial Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every CouponClass row from the SQL Server Compact file into SQLite, then empties the
    ''' source table. It reports table 29 of 36 and calls CouponDateSDF. Each table method ends by
    ''' calling the next, so the whole migration runs as one nested chain of calls.
    ''' </summary>
    Private Sub CouponClassSDF()
        ' Opens the encrypted SQL Server Compact file rm.sdf from the application's startup
        ' folder, read in shared mode.
        Dim SDFconn As New SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")

        'open a connection to the new db in sqlite3....
        Dim conn2 As SQLiteConnection
        Dim cmd5 As New SqlCeCommand("SELECT * FROM CouponClass", SDFconn)
        ' This delete is prepared now but runs only after every row has been inserted into SQLite.
        Dim cmd6 As New SqlCeCommand("DELETE FROM CouponClass", SDFconn)
        SDFconn.Open()
        ' The reader stays open on the source connection for the whole copy loop.
        Dim reader5 As SqlCeDataReader = Nothing
        Try
        reader5 = cmd5.ExecuteReader

        ' Targets RM.db3 in the same startup folder. This method does not clear the target table,
        ' so rows already in SQLite stay and the copied rows are added after them.
        conn2 = New SQLiteConnection("Data Source=" & Application.StartupPath + "\RM.db3;Password=rm321")

        conn2.Open()
        Dim tx As SQLiteTransaction = conn2.BeginTransaction()


        ' Builds a new insert command for each source row and disposes it through Using. All
        ' inserts run in one transaction that is committed after the loop.
        While reader5.Read
            Using cmd7 As New SQLiteCommand("INSERT INTO CouponClass (cpncode,Class) VALUES (@cpncode,@Class)", conn2)

                ' Values go across as objects straight from the reader, so a DBNull source value
                ' is stored as NULL and the value keeps the source column's type.
                cmd7.Parameters.AddWithValue("@cpncode", reader5("cpncode"))
                cmd7.Parameters.AddWithValue("@Class", reader5("Class"))
                cmd7.ExecuteNonQuery()

            End Using

            ' Adds one to the shared counter after each successful insert.
            k = k + 1

        End While
        tx.Commit()
        ' The label is set only once, after the loop, with the running total of all tables so far.
        Label11.Text = "Status: " & k & " records copied..."
        ' The source rows are removed only after the loop finishes. If any insert throws, the
        ' exception leaves the method before this line, and the source table keeps all its rows.
        cmd6.ExecuteNonQuery()

        Finally
        If reader5 IsNot Nothing Then reader5.Close()
        SDFconn.Close()
        If conn2 IsNot Nothing Then conn2.Close()
        End Try
        ' The user must dismiss this message before the next table's copy starts.
        MsgBox("Table 29 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        CouponDateSDF()
    End Sub
    ''' <summary>
    ''' Same copy-then-empty pattern for CouponDate: appends to SQLite, reports table 30, then calls
    ''' CouponDaySDF.
    ''' </summary>
    Private Sub CouponDateSDF()
        Dim SDFconn As New SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")

        'open a connection to the new db in sqlite3....
        Dim conn2 As SQLiteConnection
        Dim cmd5 As New SqlCeCommand("SELECT * FROM CouponDate", SDFconn)
        Dim cmd6 As New SqlCeCommand("DELETE FROM CouponDate", SDFconn)
        SDFconn.Open()
        Dim reader5 As SqlCeDataReader = Nothing
        Try
        reader5 = cmd5.ExecuteReader

        conn2 = New SQLiteConnection("Data Source=" & Application.StartupPath + "\RM.db3;Password=rm321")

        conn2.Open()
        Dim tx As SQLiteTransaction = conn2.BeginTransaction()


        While reader5.Read
            Using cmd7 As New SQLiteCommand("INSERT INTO CouponDate (cpncode,CpnDate) VALUES (@cpncode,@CpnDate)", conn2)

                cmd7.Parameters.AddWithValue("@cpncode", reader5("cpncode"))
                cmd7.Parameters.AddWithValue("@CpnDate", reader5("CpnDate"))
                cmd7.ExecuteNonQuery()

            End Using

            k = k + 1

        End While
        tx.Commit()
        ' The total shown includes the rows counted by every earlier method in the chain.
        Label11.Text = "Status: " & k & " records copied..."
        cmd6.ExecuteNonQuery()

        Finally
        If reader5 IsNot Nothing Then reader5.Close()
        SDFconn.Close()
        If conn2 IsNot Nothing Then conn2.Close()
        End Try
        MsgBox("Table 30 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        CouponDaySDF()
    End Sub
    ''' <summary>
    ''' Same copy-then-empty pattern for CouponDay: appends to SQLite, reports table 31, then calls
    ''' CouponItemSDF.
    ''' </summary>
    Private Sub CouponDaySDF()
        Dim SDFconn As New SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")

        'open a connection to the new db in sqlite3....
        Dim conn2 As SQLiteConnection
        Dim cmd5 As New SqlCeCommand("SELECT * FROM CouponDay", SDFconn)
        Dim cmd6 As New SqlCeCommand("DELETE FROM CouponDay", SDFconn)
        SDFconn.Open()
        Dim reader5 As SqlCeDataReader = Nothing
        Try
        reader5 = cmd5.ExecuteReader

        conn2 = New SQLiteConnection("Data Source=" & Application.StartupPath + "\RM.db3;Password=rm321")

        conn2.Open()
        Dim tx As SQLiteTransaction = conn2.BeginTransaction()


        While reader5.Read
            Using cmd7 As New SQLiteCommand("INSERT INTO CouponDay (cpncode,CpnDay) VALUES (@cpncode,@CpnDay)", conn2)

                cmd7.Parameters.AddWithValue("@cpncode", reader5("cpncode"))
                cmd7.Parameters.AddWithValue("@CpnDay", reader5("CpnDay"))
                cmd7.ExecuteNonQuery()

            End Using

            k = k + 1

        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        ' Empties CouponDay in rm.sdf once all its rows are in SQLite.
        cmd6.ExecuteNonQuery()

        Finally
        If reader5 IsNot Nothing Then reader5.Close()
        SDFconn.Close()
        If conn2 IsNot Nothing Then conn2.Close()
        End Try
        MsgBox("Table 31 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        CouponItemSDF()
    End Sub
    ''' <summary>
    ''' Same copy-then-empty pattern for CouponItem: appends to SQLite, reports table 32, then calls
    ''' CouponLinesSDF.
    ''' </summary>
    Private Sub CouponItemSDF()
        Dim SDFconn As New SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")

        'open a connection to the new db in sqlite3....
        Dim conn2 As SQLiteConnection
        Dim cmd5 As New SqlCeCommand("SELECT * FROM CouponItem", SDFconn)
        Dim cmd6 As New SqlCeCommand("DELETE FROM CouponItem", SDFconn)
        SDFconn.Open()
        Dim reader5 As SqlCeDataReader = Nothing
        Try
        reader5 = cmd5.ExecuteReader

        conn2 = New SQLiteConnection("Data Source=" & Application.StartupPath + "\RM.db3;Password=rm321")

        conn2.Open()
        Dim tx As SQLiteTransaction = conn2.BeginTransaction()


        While reader5.Read
            Using cmd7 As New SQLiteCommand("INSERT INTO CouponItem (cpncode,Item) VALUES (@cpncode,@Item)", conn2)

                cmd7.Parameters.AddWithValue("@cpncode", reader5("cpncode"))
                cmd7.Parameters.AddWithValue("@Item", reader5("Item"))
                cmd7.ExecuteNonQuery()

            End Using

            k = k + 1

        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        ' Empties CouponItem in rm.sdf after the copy loop.
        cmd6.ExecuteNonQuery()

        Finally
        If reader5 IsNot Nothing Then reader5.Close()
        SDFconn.Close()
        If conn2 IsNot Nothing Then conn2.Close()
        End Try
        MsgBox("Table 32 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        CouponLinesSDF()
    End Sub
    ''' <summary>
    ''' Copies CouponLines, one row per printed text line of a coupon with its font, alignment and
    ''' spacing settings. It reports table 33, then calls CouponsSDF.
    ''' </summary>
    Private Sub CouponLinesSDF()
        Dim SDFconn As New SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")

        'open a connection to the new db in sqlite3....
        Dim conn2 As SQLiteConnection
        Dim cmd5 As New SqlCeCommand("SELECT * FROM CouponLines", SDFconn)
        Dim cmd6 As New SqlCeCommand("DELETE FROM CouponLines", SDFconn)
        SDFconn.Open()
        Dim reader5 As SqlCeDataReader = Nothing
        Try
        reader5 = cmd5.ExecuteReader

        conn2 = New SQLiteConnection("Data Source=" & Application.StartupPath + "\RM.db3;Password=rm321")

        conn2.Open()
        Dim tx As SQLiteTransaction = conn2.BeginTransaction()


        While reader5.Read
            ' Square brackets quote the lineNo column name for SQLite. All ten columns map
            ' one-to-one onto same-named source columns.
            Using cmd7 As New SQLiteCommand("INSERT INTO CouponLines (cpnname, [lineNo], lntext, fntsize, fntcolor, fntstyle, fnteffect, fntname, txtalignment, LineSpacing) VALUES (@cpnname, @lineNo, @lntext, @fntsize, @fntcolor, @fntstyle, @fnteffect, @fntname, @txtalignment, @LineSpacing)", conn2)

                ' Each parameter reads the matching source column by name. A column missing from
                ' the source makes the reader throw before anything is deleted.
                cmd7.Parameters.AddWithValue("@cpnname", reader5("cpnname"))
                cmd7.Parameters.AddWithValue("@lineNo", reader5("lineNo"))
                cmd7.Parameters.AddWithValue("@lntext", reader5("lntext"))
                cmd7.Parameters.AddWithValue("@fntsize", reader5("fntsize"))
                cmd7.Parameters.AddWithValue("@fntcolor", reader5("fntcolor"))
                cmd7.Parameters.AddWithValue("@fntstyle", reader5("fntstyle"))
                cmd7.Parameters.AddWithValue("@fnteffect", reader5("fnteffect"))
                cmd7.Parameters.AddWithValue("@fntname", reader5("fntname"))
                cmd7.Parameters.AddWithValue("@txtalignment", reader5("txtalignment"))
                cmd7.Parameters.AddWithValue("@LineSpacing", reader5("LineSpacing"))

                cmd7.ExecuteNonQuery()

            End Using

            k = k + 1

        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        cmd6.ExecuteNonQuery()

        Finally
        If reader5 IsNot Nothing Then reader5.Close()
        SDFconn.Close()
        If conn2 IsNot Nothing Then conn2.Close()
        End Try
        MsgBox("Table 33 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        CouponsSDF()
    End Sub
    ''' <summary>
    ''' Copies Coupons, with barcode font size, price and percentage discounts and barcode
    ''' alignment. It reports table 34, then calls CouponTimeSDF.
    ''' </summary>
    Private Sub CouponsSDF()
        Dim SDFconn As New SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")

        'open a connection to the new db in sqlite3....
        Dim conn2 As SQLiteConnection
        Dim cmd5 As New SqlCeCommand("SELECT * FROM Coupons", SDFconn)
        Dim cmd6 As New SqlCeCommand("DELETE FROM Coupons", SDFconn)
        SDFconn.Open()
        Dim reader5 As SqlCeDataReader = Nothing
        Try
        reader5 = cmd5.ExecuteReader

        conn2 = New SQLiteConnection("Data Source=" & Application.StartupPath + "\RM.db3;Password=rm321")
        conn2.Open()
        ' Unlike the other coupon tables, the SQLite Coupons table is emptied before copying.
        ' Running this twice therefore replaces the rows instead of duplicating them.
        Dim command = New SQLiteCommand("DELETE FROM Coupons", conn2)
        command.ExecuteNonQuery()

        While reader5.Read
            Using cmd7 As New SQLiteCommand("INSERT INTO Coupons (cpncode, brcdfntsize, pricedscnt, percentagedscnt, barcodeAlignment, cpnname) VALUES (@cpncode, @brcdfntsize, @pricedscnt, @percentagedscnt, @barcodeAlignment, @cpnname)", conn2)

                cmd7.Parameters.AddWithValue("@cpncode", reader5("cpncode"))
                cmd7.Parameters.AddWithValue("@brcdfntsize", reader5("brcdfntsize"))
                cmd7.Parameters.AddWithValue("@pricedscnt", reader5("pricedscnt"))
                cmd7.Parameters.AddWithValue("@percentagedscnt", reader5("percentagedscnt"))
                cmd7.Parameters.AddWithValue("@barcodeAlignment", reader5("barcodeAlignment"))
                cmd7.Parameters.AddWithValue("@cpnname", reader5("cpnname"))
                cmd7.ExecuteNonQuery()

            End Using

            k = k + 1

        End While
        Label11.Text = "Status: " & k & " records copied..."
        ' Empties Coupons in rm.sdf only after all its rows were inserted.
        cmd6.ExecuteNonQuery()

        Finally
        If reader5 IsNot Nothing Then reader5.Close()
        SDFconn.Close()
        If conn2 IsNot Nothing Then conn2.Close()
        End Try
        MsgBox("Table 34 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        CouponTimeSDF()
    End Sub
    ''' <summary>
    ''' Same copy-then-empty pattern for CouponTime: appends to SQLite, reports table 35, then calls
    ''' AppointmentsSetupSDF.
    ''' </summary>
    Private Sub CouponTimeSDF()
        Dim SDFconn As New SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")

        'open a connection to the new db in sqlite3....
        Dim conn2 As SQLiteConnection
        Dim cmd5 As New SqlCeCommand("SELECT * FROM CouponTime", SDFconn)
        Dim cmd6 As New SqlCeCommand("DELETE FROM CouponTime", SDFconn)
        SDFconn.Open()
        Dim reader5 As SqlCeDataReader = Nothing
        Try
        reader5 = cmd5.ExecuteReader

        conn2 = New SQLiteConnection("Data Source=" & Application.StartupPath + "\RM.db3;Password=rm321")

        conn2.Open()
        Dim tx As SQLiteTransaction = conn2.BeginTransaction()


        While reader5.Read
            Using cmd7 As New SQLiteCommand("INSERT INTO CouponTime (cpncode,cpntime) VALUES (@cpncode,@cpntime)", conn2)

                cmd7.Parameters.AddWithValue("@cpncode", reader5("cpncode"))
                cmd7.Parameters.AddWithValue("@cpntime", reader5("cpntime"))
                cmd7.ExecuteNonQuery()

            End Using

            k = k + 1

        End While
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        ' Empties CouponTime in rm.sdf after the copy loop.
        cmd6.ExecuteNonQuery()

        Finally
        If reader5 IsNot Nothing Then reader5.Close()
        SDFconn.Close()
        If conn2 IsNot Nothing Then conn2.Close()
        End Try
        MsgBox("Table 35 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        AppointmentsSetupSDF()
    End Sub

    ''' <summary>
    ''' Last table in the chain. It copies the TimeFrom/TimeTo hour ranges, then runs the data
    ''' upgrades instead of showing a per-table message, and finally restarts the application.
    ''' </summary>
    Private Sub AppointmentsSetupSDF()
        Dim SDFconn As New SqlCeConnection("Data Source=" + Application.StartupPath + "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")

        'open a connection to the new db in sqlite3....
        Dim conn2 As SQLiteConnection
        Dim cmd5 As New SqlCeCommand("SELECT * FROM AppointmentsSetup", SDFconn)
        Dim cmd6 As New SqlCeCommand("DELETE FROM AppointmentsSetup", SDFconn)
        SDFconn.Open()
        Dim reader5 As SqlCeDataReader = Nothing
        Try
        reader5 = cmd5.ExecuteReader

        conn2 = New SQLiteConnection("Data Source=" & Application.StartupPath + "\RM.db3;Password=rm321")
        conn2.Open()
        ' Clears the SQLite AppointmentsSetup first, so only the hour ranges read from rm.sdf
        ' remain afterwards.
        Dim command = New SQLiteCommand("DELETE FROM AppointmentsSetup", conn2)
        command.ExecuteNonQuery()

        While reader5.Read
            Using cmd7 As New SQLiteCommand("INSERT INTO AppointmentsSetup (TimeFrom,TimeTo) VALUES (@TimeFrom,@TimeTo)", conn2)

                cmd7.Parameters.AddWithValue("@TimeFrom", reader5("TimeFrom"))
                cmd7.Parameters.AddWithValue("@TimeTo", reader5("TimeTo"))
                cmd7.ExecuteNonQuery()

            End Using

            k = k + 1

        End While
        Label11.Text = "Status: " & k & " records copied..."
        ' Empties AppointmentsSetup in rm.sdf once the copy loop completes.
        cmd6.ExecuteNonQuery()

        Finally
        If reader5 IsNot Nothing Then reader5.Close()
        SDFconn.Close()
        If conn2 IsNot Nothing Then conn2.Close()
        End Try

        ' These two upgrade steps run only after every table has been copied, because this method
        ' is the end of the call chain.
        UpgradeToNewButtons()


        UpgradeSupplyPricesInCrossTable()


        ' Restores the normal cursor before the final message.
        Me.Cursor = Cursors.Default
        MsgBox("Upgrade completed successfully!" & vbLf & "The software will restart now, in order for these changes to take effect.", MsgBoxStyle.OkOnly, "Information")
        ' Calls Form1's Button7_Click handler directly, with no sender and an empty EventArgs,
        ' before the restart.
        Form1.Button7_Click(Nothing, New System.EventArgs())
        ' Closes and relaunches the application so that it starts against the migrated data.
        Application.Restart()
    End Sub
    ''' <summary>
    ''' Copies the Setup table from the Access file rm.pos through the ACE OLE DB provider into
    ''' SQLite. It keeps SQLite's own dbver value, reports table 1 of 36 and starts the next step by
    ''' calling invoiceACCDB.
    ''' </summary>
    Private Sub SetupACCDB()


        'open a connection to the old db file...
        Dim conn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + "\rm.pos;Jet OLEDB:Database Password=rm321;")


        'open a connection to the new db in sqlite3....

        Dim conn2 As SQLiteConnection
        ' Reads every Access Setup row. A separate command deletes them once they have been
        ' copied.
        Dim cmd As New OleDbCommand("SELECT * FROM Setup", conn)
        Dim cmd2 As New OleDbCommand("DELETE FROM Setup", conn)
        conn.Open()
        Dim reader As OleDbDataReader = Nothing
        Try
        reader = cmd.ExecuteReader

        conn2 = New SQLiteConnection("Data Source=" & Application.StartupPath + "\RM.db3;Password=rm321")

        ' Reads the existing SQLite Setup before it is cleared, so that its dbver value survives
        ' the copy.
        Dim cmd9 As New SQLiteCommand("SELECT * FROM Setup", conn2)
        conn2.Open()
        Dim reader2 = cmd9.ExecuteReader
        Dim db_version As String = Nothing
        ' If several SQLite Setup rows exist, each read overwrites db_version, so the last row's
        ' dbver wins.
        While reader2.Read()
            db_version = reader2("dbver").ToString
        End While
        reader2.Close()


        ' Empties the SQLite Setup table after dbver has been saved, so the copied Access rows
        ' replace the old settings. An emptied Access table, as a rerun finds it, leaves the
        ' SQLite rows as they are.
        Dim command = New SQLiteCommand("DELETE FROM Setup", conn2)
        If reader.HasRows Then command.ExecuteNonQuery()

        ' Each Access Setup row becomes one SQLite row with the same 39 columns. Every column
        ' except dbver takes its value from Access.
        While reader.Read()

            Using cmd3 As New SQLiteCommand("INSERT INTO Setup (CompanyName,companyphone,companyaddress,Managerpass,register,location,Printer ,custinfo ,barcode ,endmsg ,endmsg2 ,endmsg3,Curency ,printeroff ,logo ,drawer, cashdrawerstring ,barcodefont,tax1,tax2, invnum, CustNum ,ReceiptPrinter ,ReportsPrinter, BarcodePrinter,bDayNote ,bDayNoteDays,horizontalreceiptmargin ,decimals,PolePORT, PoleChars,CCProcessing, ScalePort,TaxCodependent, KitchenPrinter, BarPrinter, backup1, dbver, AutoComplete) VALUES (@CompanyName, @companyphone, @companyaddress, @Managerpass, @register, @location, @Printer , @custinfo , @barcode , @endmsg , @endmsg2 , @endmsg3, @Curency , @printeroff , @logo , @drawer, @cashdrawerstring , @barcodefont, @tax1, @tax2, @invnum, @CustNum , @ReceiptPrinter , @ReportsPrinter, @BarcodePrinter, @bDayNote , @bDayNoteDays, @horizontalreceiptmargin , @decimals, @PolePORT, @PoleChars, @CCProcessing, @ScalePort, @TaxCodependent, @KitchenPrinter, @BarPrinter, @backup1, @dbver, @AutoComplete)", conn2)
                cmd3.Parameters.AddWithValue("@CompanyName", reader.Item("CompanyName"))
                cmd3.Parameters.AddWithValue("@companyphone", reader.Item("companyphone"))
                cmd3.Parameters.AddWithValue("@companyaddress", reader.Item("companyaddress"))
                cmd3.Parameters.AddWithValue("@Managerpass", reader.Item("Managerpass"))
                cmd3.Parameters.AddWithValue("@register", reader.Item("register"))
                ' The parameter is @location while the column is read as "Location".
                ' OleDbDataReader finds columns by name and falls back to a case-insensitive
                ' match, so the lookup still resolves.
                cmd3.Parameters.AddWithValue("@location", reader.Item("Location"))
                cmd3.Parameters.AddWithValue("@Printer", reader.Item("Printer"))
                cmd3.Parameters.AddWithValue("@custinfo", reader.Item("custinfo"))
                cmd3.Parameters.AddWithValue("@barcode", reader.Item("barcode"))
                cmd3.Parameters.AddWithValue("@endmsg", reader.Item("endmsg"))
                cmd3.Parameters.AddWithValue("@endmsg2", reader.Item("endmsg2"))
                cmd3.Parameters.AddWithValue("@endmsg3", reader.Item("endmsg3"))
                cmd3.Parameters.AddWithValue("@Curency", reader.Item("Curency"))
                cmd3.Parameters.AddWithValue("@printeroff", reader.Item("printeroff"))
                cmd3.Parameters.AddWithValue("@logo", reader.Item("logo"))
                cmd3.Parameters.AddWithValue("@drawer", reader.Item("drawer"))
                cmd3.Parameters.AddWithValue("@cashdrawerstring", reader.Item("cashdrawerstring"))
                cmd3.Parameters.AddWithValue("@barcodefont", reader.Item("barcodefont"))
                cmd3.Parameters.AddWithValue("@tax1", reader.Item("tax1"))
                cmd3.Parameters.AddWithValue("@tax2", reader.Item("tax2"))
                cmd3.Parameters.AddWithValue("@invnum", reader.Item("invnum"))
                cmd3.Parameters.AddWithValue("@CustNum", reader.Item("CustNum"))
                cmd3.Parameters.AddWithValue("@ReceiptPrinter", reader.Item("ReceiptPrinter"))
                cmd3.Parameters.AddWithValue("@ReportsPrinter", reader.Item("ReportsPrinter"))
                cmd3.Parameters.AddWithValue("@BarcodePrinter", reader.Item("BarcodePrinter"))
                cmd3.Parameters.AddWithValue("@bDayNote", reader.Item("bDayNote"))
                cmd3.Parameters.AddWithValue("@bDayNoteDays", reader.Item("bDayNoteDays"))
                cmd3.Parameters.AddWithValue("@horizontalreceiptmargin", reader.Item("horizontalreceiptmargin"))
                cmd3.Parameters.AddWithValue("@decimals", reader.Item("decimals"))
                cmd3.Parameters.AddWithValue("@PolePORT", reader.Item("PolePORT"))
                cmd3.Parameters.AddWithValue("@PoleChars", reader.Item("PoleChars"))
                cmd3.Parameters.AddWithValue("@CCProcessing", reader.Item("CCProcessing"))
                ' Same case-insensitive column lookup as above: the parameter is @ScalePort while
                ' the column is read as "ScalePORT".
                cmd3.Parameters.AddWithValue("@ScalePort", reader.Item("ScalePORT"))
                cmd3.Parameters.AddWithValue("@TaxCodependent", reader.Item("TaxCodependent"))
                cmd3.Parameters.AddWithValue("@KitchenPrinter", reader.Item("KitchenPrinter"))
                cmd3.Parameters.AddWithValue("@BarPrinter", reader.Item("BarPrinter"))
                cmd3.Parameters.AddWithValue("@backup1", reader.Item("backup1"))
                ' dbver comes from the saved SQLite value, never from Access, so the new
                ' database's version marker is kept. With two Access rows, both get the same saved
                ' value.
                cmd3.Parameters.AddWithValue("@dbver", db_version)
                cmd3.Parameters.AddWithValue("@AutoComplete", reader.Item("AutoComplete"))
                cmd3.ExecuteNonQuery()

            End Using

            ' Counts each Setup row copied into the shared running total.
            k = k + 1
        End While

        Label11.Text = "Status: " & k & " records copied..."

        ' Empties Setup in rm.pos only after all its rows are in SQLite. An insert failure throws
        ' before this line and leaves Access untouched.
        reader.Close()
        cmd2.ExecuteNonQuery()

        Finally
        If reader IsNot Nothing Then reader.Close()
        conn.Close()
        If conn2 IsNot Nothing Then conn2.Close()
        End Try

        ' The user must dismiss this message before invoiceACCDB starts.
        MsgBox("Table 1 of 36 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        invoiceACCDB()

    End Sub


End Class
