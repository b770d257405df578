Partial Class Form23
    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    ''' <summary>
    ''' Status label that each table routine rewrites once its loop ends, showing the running total
    ''' held in k.
    ''' </summary>
    Public WithEvents Label11 As System.Windows.Forms.Label
#Region "Import From 2.29"

    ''' <summary>
    ''' Picks the old database from UpgradeFrom and handles each case the same way. A value of 229
    ''' uses C:\POS\rm229.mdb and calls setup(), 23 uses rm.sdf beside the executable and calls
    ''' SetupSDF(), and any other value uses rm.pos and calls SetupACCDB(). Each case asks for
    ''' confirmation, backs up the file into the startup folder, then starts copying.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        ' Moves the button down one pixel and back after Pause(0.04), so the click looks like a
        ' press.
        Button25.Top += 1
        Call Pause(0.04)
        Button25.Top -= 1
        ' l holds the prompt text, dbpath the full old file path, fileName its file name, f its
        ' directory, and backupFolder the folder that receives the backup copy.
        Dim l, dbpath, fileName, backupFolder, f As String
        If UpgradeFrom = 229 Then
            l = "Is your other/old version of this software between versions 2.2997 and 2.29991? (otherwise this upgrade will fail and you may experience data discrepancies)"
            ' msgboxYN returns a string, and only "vbYes" goes ahead. Any other answer leaves the
            ' handler without touching any file.
            If msgboxYN(l, "Yes", "No", False) = "vbYes" Then
                MsgBox("The following operation may last a very long time(several minutes)." & vbLf & _
"Please do not shut the software down even if it looks like your PC froze," & vbLf & _
"this is just a very intensive operation and it may take a long time" & vbLf & _
"and make the PC look like it froze, but that is not the case.", MsgBoxStyle.Information, "Information")
                backupFolder = Application.StartupPath & "\"
                dbpath = "C:\POS\rm229.mdb"
                fileName = "rm229.mdb"
                ' Cuts the file name off the end of dbpath to get its directory with the trailing
                ' backslash. For "C:\POS\rm229.mdb" (16 characters) minus "rm229.mdb" (9), Left
                ' keeps 7 characters, giving "C:\POS\". So f & fileName rebuilds dbpath.
                f = Microsoft.VisualBasic.Left(dbpath, Len(dbpath) - Len(fileName))
                ' Backup name is the prefix plus the date as yyyyMMdd and the time as HHmmss, so
                ' each run makes a new file.
                Dim backupFileName As String = "rm229_Upgrade_" & DateTime.Now.ToString("yyyyMMdd") & "_" & DateTime.Now.ToString("HHmmss") & ".mdb"
                ' The missing-file message appears only when the old database is absent. If backupFolder
                ' does not exist as a folder, the branch ends with no message and no copy.
                If FExists(f & fileName) Then
                    If DirExists(backupFolder) Then
                        ' Form1's Button7 handler runs and Form1 closes before the file copy, so
                        ' whatever that handler does is done before the backup is taken.
                        Form1.Button7_Click(Nothing, New System.EventArgs)
                        Form1.Close()
                        ' Copies the old database to the startup folder under the timestamped
                        ' name. The original stays in place, and the table routines below delete
                        ' rows from it once they copy them, so this copy keeps the old data as it
                        ' was.
                        FileCopy(f & fileName, backupFolder & backupFileName)
                        ' The wait cursor stays while the chained table copies run on this same
                        ' thread.
                        Me.Cursor = Cursors.WaitCursor
                        ' Starts the table copy for the .mdb source.
                        setup()
                    End If
                Else
                    MsgBox("The old database (" + f + fileName + "), that you need to upgrade from cannot be found!", MsgBoxStyle.Critical, "Error")
                End If
            End If
        ElseIf UpgradeFrom = 23 Then
            l = "Is your other/old version of this software between versions 2.314 and 2.318? (otherwise this upgrade will fail and you may experience data discrepancies)"
            If msgboxYN(l, "Yes", "No", False) = "vbYes" Then
                MsgBox("The following operation may last a very long time(several minutes)." & vbLf & _
"Please do not shut the software down even if it looks like your PC froze," & vbLf & _
"this is just a very intensive operation and it may take a long time" & vbLf & _
"and make the PC look like it froze, but that is not the case.", MsgBoxStyle.Information, "Information")
                backupFolder = Application.StartupPath & "\"
                dbpath = Application.StartupPath & "\rm.sdf"
                fileName = "rm.sdf"
                ' dbpath is built from Application.StartupPath here, so f ends up equal to backupFolder
                ' and the backup lands in the same folder as rm.sdf.
                f = Microsoft.VisualBasic.Left(dbpath, Len(dbpath) - Len(fileName))
                Dim backupFileName As String = "rmSDF_Upgrade_" & DateTime.Now.ToString("yyyyMMdd") & "_" & DateTime.Now.ToString("HHmmss") & ".sdf"
                If FExists(f & fileName) Then
                    If DirExists(backupFolder) Then
                        ' Same order as the .mdb case: Form1's handler runs and Form1 closes
                        ' before the backup is copied.
                        Form1.Button7_Click(Nothing, New System.EventArgs)
                        Form1.Close()
                        FileCopy(f & fileName, backupFolder & backupFileName)
                        Me.Cursor = Cursors.WaitCursor
                        SetupSDF()
                    End If
                Else
                    MsgBox("The old database (" + f + fileName + "), that you need to upgrade from cannot be found!", MsgBoxStyle.Critical, "Error")
                End If
            End If
        Else
            ' Every UpgradeFrom value other than 229 and 23 falls into this rm.pos case.
            l = "Is your other/old version of this software between versions 2.32 and 2.323? (otherwise this upgrade will fail and you may experience data discrepancies)"
            If msgboxYN(l, "Yes", "No", False) = "vbYes" Then
                MsgBox("The following operation may last a very long time(several minutes)." & vbLf & _
"Please do not shut the software down even if it looks like your PC froze," & vbLf & _
"this is just a very intensive operation and it may take a long time" & vbLf & _
"and make the PC look like it froze, but that is not the case.", MsgBoxStyle.Information, "Information")
                backupFolder = Application.StartupPath & "\"
                dbpath = Application.StartupPath & "\rm.pos"
                fileName = "rm.pos"
                f = Microsoft.VisualBasic.Left(dbpath, Len(dbpath) - Len(fileName))
                Dim backupFileName As String = "rmaccdb_Upgrade_" & DateTime.Now.ToString("yyyyMMdd") & "_" & DateTime.Now.ToString("HHmmss") & ".pos"
                If FExists(f & fileName) Then
                    If DirExists(backupFolder) Then
                        ' Same order as the other cases: Form1's handler runs and Form1 closes
                        ' before FileCopy, then SetupACCDB starts the copy.
                        Form1.Button7_Click(Nothing, New System.EventArgs)
                        Form1.Close()
                        FileCopy(f & fileName, backupFolder & backupFileName)
                        Me.Cursor = Cursors.WaitCursor
                        SetupACCDB()
                    End If
                Else
                    MsgBox("The old database (" + f + fileName + "), that you need to upgrade from cannot be found!", MsgBoxStyle.Critical, "Error")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' k is a running row count that the table routines here only add to. It is never cleared
    ''' between tables, so the status label shows the total rows copied across all tables so far.
    ''' </summary>
    Public table As DAO.Recordset, k As Integer
    ''' <summary>
    ''' Copies every row of the old [Cross] table into [Cross] in RM.db3, then empties the old table
    ''' and hands on to setup2(). Rows are read through ADODB over ODBC, loaded into a DataTable,
    ''' and written with one parameterised SQLite INSERT per row. Cross is bracketed because CROSS
    ''' is an SQL keyword.
    ''' </summary>
    Private Sub cross()
        Dim connection As New ADODB.Connection
        Dim command As New ADODB.Command
        Dim myrecordset As New ADODB.Recordset
        ' The target is RM.db3 in the application folder.
        Dim cn As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        Dim cmd As New SQLite.SQLiteCommand("SELECT * FROM [Cross]", cn)
        cn.Open()
        Dim reader As SQLite.SQLiteDataReader = cmd.ExecuteReader
        ' Dbq gives only the file name, so the ODBC Access driver resolves it against DefaultDir
        ' and opens C:\POS\rm229.mdb.
        connection.Open("Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;")
        myrecordset = connection.Execute("SELECT * FROM [Cross]")
        Dim dt As New DataTable
        ' OleDbDataAdapter.Fill has an overload that reads an ADODB Recordset into a DataTable.
        ' The whole old table is held in memory before any insert starts.
        Using da As New System.Data.OleDb.OleDbDataAdapter
            da.Fill(dt, myrecordset)
        End Using
        Try
        Dim tx As SQLite.SQLiteTransaction = cn.BeginTransaction()
        For Each row As DataRow In dt.Rows
            ' The INSERTs share one transaction, committed after the loop, so a failed row leaves
            ' none of them behind. Each row item is looked up by column name, and a name missing
            ' from the old table throws, which stops the method before the delete below.
            Using insertqry As New SQLite.SQLiteCommand("INSERT INTO [Cross] (invoiceid,lineid,itemid,qty,price,tax,tax2,customerid) VALUES (@invoiceid, @lineid, @itemid, @qty, @price, @tax, @tax2, @customerid)", cn)
                insertqry.Parameters.AddWithValue("@invoiceid", row.Item("invoiceid"))
                insertqry.Parameters.AddWithValue("@lineid", row.Item("lineid"))
                insertqry.Parameters.AddWithValue("@itemid", row.Item("itemid"))
                insertqry.Parameters.AddWithValue("@qty", row.Item("qty"))
                insertqry.Parameters.AddWithValue("@price", row.Item("price"))
                insertqry.Parameters.AddWithValue("@tax", row.Item("tax"))
                insertqry.Parameters.AddWithValue("@tax2", row.Item("tax2"))
                insertqry.Parameters.AddWithValue("@customerid", row.Item("customerid"))
                insertqry.ExecuteNonQuery()
            End Using
            ' Counts each inserted row toward the shared total.
            k += 1
        Next
        tx.Commit()
        Catch
            reader.Close()
            cn.Close()
            connection.Close()
            Throw
        End Try
        ' The label is set once, after the loop. The loop runs on the UI thread, so the form does
        ' not repaint while rows are inserted.
        Label11.Text = "Status: " & k & " records copied..."
        ' Clears the old table only after every row has been inserted. Any exception earlier ends
        ' the method before this point, and the old rows stay in place.
        myrecordset = connection.Execute("DELETE FROM [Cross]")
        connection.Close()
        myrecordset = Nothing
        command = Nothing
        connection = Nothing
        reader.Close()
        cn.Close()
        ' The user has to dismiss this message before the chain moves on.
        MsgBox("Table 7 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Continues the chain. The sequence runs customer, then cross, then setup2, each called
        ' from the end of the one before.
        setup2()
    End Sub
    ''' <summary>
    ''' Copies the old Customer table into RM.db3 row by row, clears it in rm229.mdb, then calls
    ''' cross(). Its steps match cross(), with 19 columns per row.
    ''' </summary>
    Private Sub customer()
        Dim connection As New ADODB.Connection
        Dim command As New ADODB.Command
        Dim myrecordset As New ADODB.Recordset
        Dim cn As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        Dim cmd As New SQLite.SQLiteCommand("SELECT * FROM Customer", cn)
        cn.Open()
        Dim reader As SQLite.SQLiteDataReader = cmd.ExecuteReader
        connection.Open("Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;")
        myrecordset = connection.Execute("SELECT * FROM Customer")
        Dim dt As New DataTable
        Using da As New System.Data.OleDb.OleDbDataAdapter
            da.Fill(dt, myrecordset)
        End Using
        Try
        Dim tx As SQLite.SQLiteTransaction = cn.BeginTransaction()
        For Each row As DataRow In dt.Rows
            ' Work is bracketed in the column list so the name is read as a column. The parameter
            ' name @work matches by name, so the mixed case does not matter.
            Using insertqry As New SQLite.SQLiteCommand("INSERT INTO Customer (customerid,FName,Lname,mi, Address, city, State, Zip, Country, home, Cell,[Work], Email, birthdate, Picture, Comments, comment2, comment3, specialssent) VALUES (@customerid, @FName, @Lname, @mi, @Address, @city, @State, @Zip, @Country, @home, @Cell, @work, @Email, @birthdate, @Picture, @Comments, @comment2, @comment3, @specialssent)", cn)
                insertqry.Parameters.AddWithValue("@customerid", row.Item("customerid"))
                insertqry.Parameters.AddWithValue("@FName", row.Item("FName"))
                insertqry.Parameters.AddWithValue("@Lname", row.Item("Lname"))
                insertqry.Parameters.AddWithValue("@mi", row.Item("mi"))
                insertqry.Parameters.AddWithValue("@Address", row.Item("Address"))
                insertqry.Parameters.AddWithValue("@city", row.Item("city"))
                insertqry.Parameters.AddWithValue("@State", row.Item("State"))
                insertqry.Parameters.AddWithValue("@Zip", row.Item("Zip"))
                insertqry.Parameters.AddWithValue("@Country", row.Item("Country"))
                insertqry.Parameters.AddWithValue("@home", row.Item("home"))
                insertqry.Parameters.AddWithValue("@Cell", row.Item("Cell"))
                ' When no column name matches exactly, DataRow falls back to a case-insensitive
                ' match on the name, so "work" finds the old table's Work column.
                insertqry.Parameters.AddWithValue("@work", row.Item("work"))
                insertqry.Parameters.AddWithValue("@Email", row.Item("Email"))
                ' Values go through AddWithValue with the type they had in the old file. DBNull
                ' values are stored as NULL.
                insertqry.Parameters.AddWithValue("@birthdate", row.Item("birthdate"))
                insertqry.Parameters.AddWithValue("@Picture", row.Item("Picture"))
                insertqry.Parameters.AddWithValue("@Comments", row.Item("Comments"))
                insertqry.Parameters.AddWithValue("@comment2", row.Item("comment2"))
                insertqry.Parameters.AddWithValue("@comment3", row.Item("comment3"))
                insertqry.Parameters.AddWithValue("@specialssent", row.Item("specialssent"))
                insertqry.ExecuteNonQuery()
            End Using
            k += 1
        Next
        tx.Commit()
        Catch
            reader.Close()
            cn.Close()
            connection.Close()
            Throw
        End Try
        Label11.Text = "Status: " & k & " records copied..."
        myrecordset = connection.Execute("DELETE FROM Customer")
        connection.Close()
        myrecordset = Nothing
        command = Nothing
        connection = Nothing
        reader.Close()
        cn.Close()
        ' Reported as table 6. customer() itself is reached from earlier in the chain, not from
        ' Button25.
        MsgBox("Table 6 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        cross()
    End Sub
    ''' <summary>
    ''' Copies the old Inventory table, including its stock and pricing columns, into RM.db3 row by
    ''' row. It then empties the table in rm229.mdb and calls supplier(), the next link in the
    ''' chain.
    ''' </summary>
    Private Sub inventory()
        Dim connection As New ADODB.Connection
        Dim command As New ADODB.Command
        Dim myrecordset As New ADODB.Recordset
        Dim cn As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        Dim cmd As New SQLite.SQLiteCommand("SELECT * FROM Inventory", cn)
        cn.Open()
        Dim reader As SQLite.SQLiteDataReader = cmd.ExecuteReader
        connection.Open("Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;")
        myrecordset = connection.Execute("SELECT * FROM Inventory")
        Dim dt As New DataTable
        Using da As New System.Data.OleDb.OleDbDataAdapter
            da.Fill(dt, myrecordset)
        End Using
        Try
        Dim tx As SQLite.SQLiteTransaction = cn.BeginTransaction()
        For Each row As DataRow In dt.Rows
            ' Fourteen columns are listed, and each row of the old table must have all of them by
            ' name or the lookup throws.
            Using insertqry As New SQLite.SQLiteCommand("INSERT INTO inventory (itemid,supplyprice,datesupplied,Class,weighed,invoicepath,supplierid,markup,Itemdescription,Dtq,Stock,Lsa,Lsan,Comm) VALUES (@itemid, @supplyprice, @datesupplied, @Class, @weighed, @invoicepath, @supplierid, @markup,@Itemdescription, @Dtq, @Stock, @Lsa, @Lsan, @Comm)", cn)
                insertqry.Parameters.AddWithValue("@itemid", row.Item("itemid"))
                insertqry.Parameters.AddWithValue("@supplyprice", row.Item("supplyprice"))
                insertqry.Parameters.AddWithValue("@datesupplied", row.Item("datesupplied"))
                insertqry.Parameters.AddWithValue("@Class", row.Item("Class"))
                insertqry.Parameters.AddWithValue("@weighed", row.Item("weighed"))
                insertqry.Parameters.AddWithValue("@invoicepath", row.Item("invoicepath"))
                insertqry.Parameters.AddWithValue("@supplierid", row.Item("supplierid"))
                insertqry.Parameters.AddWithValue("@markup", row.Item("markup"))
                insertqry.Parameters.AddWithValue("@Itemdescription", row.Item("Itemdescription"))
                insertqry.Parameters.AddWithValue("@Dtq", row.Item("Dtq"))
                insertqry.Parameters.AddWithValue("@Stock", row.Item("Stock"))
                insertqry.Parameters.AddWithValue("@Lsa", row.Item("Lsa"))
                insertqry.Parameters.AddWithValue("@Lsan", row.Item("Lsan"))
                insertqry.Parameters.AddWithValue("@Comm", row.Item("Comm"))
                insertqry.ExecuteNonQuery()
            End Using
            k += 1
        Next
        tx.Commit()
        Catch
            reader.Close()
            cn.Close()
            connection.Close()
            Throw
        End Try
        Label11.Text = "Status: " & k & " records copied..."
        ' Empties Inventory in the old file only after every insert above has finished.
        myrecordset = connection.Execute("DELETE FROM Inventory")
        connection.Close()
        myrecordset = Nothing
        command = Nothing
        connection = Nothing
        reader.Close()
        cn.Close()
        ' Reported as table 3. Dismissing it starts supplier().
        MsgBox("Table 3 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        supplier()
    End Sub
    ''' <summary>
    ''' Copies the old invoice table into RM.db3 row by row, clears it in rm229.mdb, and calls
    ''' inventory(). So invoice, then inventory, then supplier run as one chain.
    ''' </summary>
    Private Sub invoice()
        Dim connection As New ADODB.Connection
        Dim command As New ADODB.Command
        Dim myrecordset As New ADODB.Recordset
        Dim cn As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        Dim cmd As New SQLite.SQLiteCommand("SELECT * FROM invoice", cn)
        cn.Open()
        Dim reader As SQLite.SQLiteDataReader = cmd.ExecuteReader
        connection.Open("Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;")
        myrecordset = connection.Execute("SELECT * FROM invoice")
        Dim dt As New DataTable
        Using da As New System.Data.OleDb.OleDbDataAdapter
            da.Fill(dt, myrecordset)
        End Using
        Try
        Dim tx As SQLite.SQLiteTransaction = cn.BeginTransaction()
        For Each row As DataRow In dt.Rows
            ' Date and Time are bracketed so those names are read as column names in the SQLite
            ' statement.
            Using insertqry As New SQLite.SQLiteCommand("INSERT INTO invoice (invoiceid,[Date],[Time],salesperson,register,locationorsource,payment,MultiPayAmnts,Refunded) VALUES (@invoiceid, @Date, @Time, @salesperson, @register, @locationorsource, @payment, @MultiPayAmnts, @Refunded)", cn)
                'INSERT INTO Invoice Values
                insertqry.Parameters.AddWithValue("@invoiceid", row.Item("invoiceid"))
                insertqry.Parameters.AddWithValue("@Date", row.Item("Date"))
                insertqry.Parameters.AddWithValue("@Time", row.Item("Time"))
                insertqry.Parameters.AddWithValue("@salesperson", row.Item("salesperson"))
                insertqry.Parameters.AddWithValue("@register", row.Item("register"))
                insertqry.Parameters.AddWithValue("@locationorsource", row.Item("locationorsource"))
                insertqry.Parameters.AddWithValue("@payment", row.Item("payment"))
                ' MultiPayAmnts and Refunded are copied as stored, without any change to their
                ' values.
                insertqry.Parameters.AddWithValue("@MultiPayAmnts", row.Item("MultiPayAmnts"))
                insertqry.Parameters.AddWithValue("@Refunded", row.Item("Refunded"))
                insertqry.ExecuteNonQuery()
            End Using
            k += 1
        Next
        tx.Commit()
        Catch
            reader.Close()
            cn.Close()
            connection.Close()
            Throw
        End Try
        Label11.Text = "Status: " & k & " records copied..."
        ' Clears invoice in the old file only after every row has been inserted.
        myrecordset = connection.Execute("DELETE FROM invoice")
        connection.Close()
        myrecordset = Nothing
        command = Nothing
        connection = Nothing
        reader.Close()
        cn.Close()
        MsgBox("Table 2 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
        ' Hands on to inventory(), the next table in the chain.
        inventory()
    End Sub
#End Region
End Class
