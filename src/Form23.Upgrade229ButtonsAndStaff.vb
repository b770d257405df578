Imports DAO.DBEngine
Imports Microsoft.VisualBasic.PowerPacks
Imports ADODB.FieldAttributeEnum
Imports ADODB.CursorOptionEnum
Imports ADODB.LockTypeEnum
Imports ADODB.ConnectionModeEnum
Imports System.Data.SqlServerCe
Imports Microsoft.Office.Interop
Imports Word = Microsoft.Office.Interop.Word
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports Newtonsoft.Json
Imports System.Management

Partial Friend Class Form23
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies every modifierbuttons row from the Access file into the SQLite file, empties the
    ''' Access table, then starts the next step, so each step runs the rest of the chain before it
    ''' returns.
    ''' </summary>
    Private Sub modifierbuttons()
        Dim adocn As New ADODB.Connection
        Dim cmd As New ADODB.Command
        Dim myConnection As SQLiteConnection
        Dim str As String
        Dim reader As SQLiteDataReader
        Dim rs As New ADODB.Recordset
        ' The SQLite file is located from the program's startup folder, while the Access file is
        ' located from the fixed folder in the ODBC string below, so the two can sit in different
        ' places.
        myConnection = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;" &
             "Password=rm321")
        Dim sc As New SQLiteCommand("SELECT * FROM modifierbuttons", myConnection)
        Try
        myConnection.Open()
        reader = sc.ExecuteReader()

        ' The Access file is reached through the ODBC Access driver; Dbq gives the file name and
        ' DefaultDir the folder it is looked up in.
        str = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        adocn.Open(str)
        ' Execute returns a forward-only ADO recordset holding the whole old table, which Fill
        ' then turns into a DataTable.
        rs = adocn.Execute("SELECT * FROM modifierbuttons")

        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter
        Dim row As DataRow
        Dim com As SQLiteCommand

        Using da
            ' OleDbDataAdapter.Fill accepts an ADO Recordset and builds one DataTable column per
            ' recordset field, so the row.Item names below must match the Access column names; a
            ' missing one throws ArgumentException.
            da.Fill(dt, rs)
        End Using

        ' Each row gets its own parameterized INSERT inside one transaction that is committed after
        ' the loop; if one insert throws, none of the rows stay in SQLite and the step stops.
        Dim tx As SQLiteTransaction = myConnection.BeginTransaction()
        For Each row In dt.Rows
            com = New SQLiteCommand("INSERT INTO modifierbuttons (Button1,Button2,Button3,Button4,Button5,Button6,Button7,Button8,Button9,Button10) VALUES (@Button1, @Button2, @Button3, @Button4, @Button5, @Button6, @Button7, @Button8, @Button9, @Button10)", myConnection)
            Using com
                ' A DBNull read from Access is bound as-is and stored as NULL, so empty button
                ' slots carry over as NULL.
                com.Parameters.AddWithValue("@Button1", row.Item("Button1"))
                com.Parameters.AddWithValue("@Button2", row.Item("Button2"))
                com.Parameters.AddWithValue("@Button3", row.Item("Button3"))
                com.Parameters.AddWithValue("@Button4", row.Item("Button4"))
                com.Parameters.AddWithValue("@Button5", row.Item("Button5"))
                com.Parameters.AddWithValue("@Button6", row.Item("Button6"))
                com.Parameters.AddWithValue("@Button7", row.Item("Button7"))
                com.Parameters.AddWithValue("@Button8", row.Item("Button8"))
                com.Parameters.AddWithValue("@Button9", row.Item("Button9"))
                com.Parameters.AddWithValue("@Button10", row.Item("Button10"))
                com.ExecuteNonQuery()
            End Using
            ' Counted after ExecuteNonQuery returns, so k includes only rows whose insert did not
            ' throw.
            k = k + 1
        Next
        tx.Commit()
        ' Set once after the loop, so the label does not change while rows are being inserted.
        Label11.Text = "Status: " & k & " records copied..."

        ' Runs only after every row was inserted; if any insert threw, this line is never reached
        ' and the old rows remain in Access.
        rs = adocn.Execute("DELETE FROM modifierbuttons")
        adocn.Close()
        rs = Nothing
        cmd = Nothing
        adocn = Nothing

        reader.Close()
        myConnection.Close()
        Finally
            If reader IsNot Nothing Then reader.Close()
            myConnection.Close()
            If adocn IsNot Nothing AndAlso adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
        End Try

        ' The message box blocks until the user dismisses it, so the chain waits here before the
        ' next table is copied.
        MsgBox("Table 10 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' Hands over to the next table; the order modifierbuttons, modifiers, submenubuttons,
        ' XCHARGE, Employee, timeclock, floor matches the table numbers in the messages.
        Call modifiers()

    End Sub

    ''' <summary>
    ''' Same copy-then-delete pattern as modifierbuttons, moving each Modifier/Menu pair into the
    ''' SQLite table of the same name.
    ''' </summary>
    Private Sub modifiers()
        Dim adocn As New ADODB.Connection
        Dim cmd As New ADODB.Command
        Dim myConnection As SQLiteConnection
        Dim str As String
        Dim reader As SQLiteDataReader
        Dim rs As New ADODB.Recordset
        myConnection = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;" &
             "Password=rm321")
        Dim sc As New SQLiteCommand("SELECT * FROM modifiers", myConnection)
        Try
        myConnection.Open()
        reader = sc.ExecuteReader()

        str = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        adocn.Open(str)
        rs = adocn.Execute("SELECT * FROM modifiers")

        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter
        Dim row As DataRow
        Dim com As SQLiteCommand

        Using da
            da.Fill(dt, rs)
        End Using

        Dim tx As SQLiteTransaction = myConnection.BeginTransaction()
        For Each row In dt.Rows
            com = New SQLiteCommand("INSERT INTO modifiers (Modifier,Menu) VALUES (@Modifier, @Menu)", myConnection)
            Using com
                com.Parameters.AddWithValue("@Modifier", row.Item("Modifier"))
                com.Parameters.AddWithValue("@Menu", row.Item("Menu"))

                com.ExecuteNonQuery()
            End Using
            k = k + 1
        Next
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."

        ' The old modifiers table is emptied only after the loop has finished without an
        ' exception.
        rs = adocn.Execute("DELETE FROM modifiers")
        adocn.Close()
        rs = Nothing
        cmd = Nothing
        adocn = Nothing

        reader.Close()
        myConnection.Close()
        Finally
            If reader IsNot Nothing Then reader.Close()
            myConnection.Close()
            If adocn IsNot Nothing AndAlso adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
        End Try

        MsgBox("Table 11 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' Starts table 12 of the chain.
        Call submenubuttons()

    End Sub

    ''' <summary>
    ''' Unlike the other steps shown, this one empties the SQLite table first and never deletes the
    ''' Access rows, so running it again replaces the copied rows rather than adding duplicates.
    ''' </summary>
    Private Sub submenubuttons()
        Dim adocn As New ADODB.Connection
        Dim cmd As New ADODB.Command
        Dim myConnection As SQLiteConnection
        Dim str As String
        Dim reader As SQLiteDataReader
        Dim rs As New ADODB.Recordset
        myConnection = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;" &
             "Password=rm321")
        Dim sc As New SQLiteCommand("SELECT * FROM submenubuttons", myConnection)
        Try
        myConnection.Open()
        reader = sc.ExecuteReader()

        str = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        adocn.Open(str)
        rs = adocn.Execute("SELECT * FROM submenubuttons")

        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter
        Dim row As DataRow
        Dim com As SQLiteCommand

        Using da
            da.Fill(dt, rs)
        End Using
        ' The DELETE runs on the same SQLite connection once the Access rows are read and before any
        ' insert, so the new table holds only the rows copied below.
        sc = New SQLiteCommand("DELETE FROM submenubuttons", myConnection)
        sc.ExecuteNonQuery()

        For Each row In dt.Rows
            com = New SQLiteCommand("INSERT INTO submenubuttons (Button1,Button2,Button3,Button4,Button5,Button6,Button7,Button8) VALUES (@button1, @button2, @button3, @button4, @button5, @button6, @button7, @button8)", myConnection)
            Using com
                ' The lowercase names match because DataRow column lookup falls back to a
                ' case-insensitive match, and SQLite column names are case-insensitive in the
                ' INSERT.
                com.Parameters.AddWithValue("@button1", row.Item("button1"))
                com.Parameters.AddWithValue("@button2", row.Item("button2"))
                com.Parameters.AddWithValue("@button3", row.Item("button3"))
                com.Parameters.AddWithValue("@button4", row.Item("button4"))
                com.Parameters.AddWithValue("@button5", row.Item("button5"))
                com.Parameters.AddWithValue("@button6", row.Item("button6"))
                com.Parameters.AddWithValue("@button7", row.Item("button7"))
                com.Parameters.AddWithValue("@button8", row.Item("button8"))
                com.ExecuteNonQuery()
            End Using
            k = k + 1
        Next
        Label11.Text = "Status: " & k & " records copied..."

        ' No DELETE is sent to Access here, so the old submenubuttons rows are kept after the
        ' copy.
        adocn.Close()
        rs = Nothing
        cmd = Nothing
        adocn = Nothing

        reader.Close()
        myConnection.Close()
        Finally
            If reader IsNot Nothing Then reader.Close()
            myConnection.Close()
            If adocn IsNot Nothing AndAlso adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
        End Try

        MsgBox("Table 12 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' Starts table 13 of the chain.
        Call XCHARGE()

    End Sub

    ''' <summary>
    ''' Copies the card-processing settings row by row, UserID, password, MerchantID and xcpath,
    ''' then empties the Access table.
    ''' </summary>
    Private Sub XCHARGE()
        Dim adocn As New ADODB.Connection
        Dim cmd As New ADODB.Command
        Dim myConnection As SQLiteConnection
        Dim str As String
        Dim reader As SQLiteDataReader
        Dim rs As New ADODB.Recordset
        myConnection = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;" &
             "Password=rm321")
        Dim sc As New SQLiteCommand("SELECT * FROM XCHARGE", myConnection)
        Try
        myConnection.Open()
        reader = sc.ExecuteReader()

        str = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        adocn.Open(str)
        rs = adocn.Execute("SELECT * FROM XCHARGE")

        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter
        Dim row As DataRow
        Dim com As SQLiteCommand

        Using da
            da.Fill(dt, rs)
        End Using

        Dim tx As SQLiteTransaction = myConnection.BeginTransaction()
        For Each row In dt.Rows
            ' The square brackets quote password as a column identifier; SQLite accepts bracket
            ' quoting.
            com = New SQLiteCommand("INSERT INTO XCHARGE (UserID,[password],MerchantID,xcpath) VALUES (@UserID, @password, @MerchantID, @xcpath)", myConnection)
            Using com
                com.Parameters.AddWithValue("@UserID", row.Item("UserID"))
                com.Parameters.AddWithValue("@password", row.Item("password"))
                com.Parameters.AddWithValue("@MerchantID", row.Item("MerchantID"))
                com.Parameters.AddWithValue("@xcpath", row.Item("xcpath"))
                com.ExecuteNonQuery()
            End Using
            k = k + 1
        Next
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."

        ' Old settings are removed from Access only after every row has been inserted into SQLite.
        rs = adocn.Execute("DELETE FROM XCHARGE")
        adocn.Close()
        rs = Nothing
        cmd = Nothing
        adocn = Nothing

        reader.Close()
        myConnection.Close()
        Finally
            If reader IsNot Nothing Then reader.Close()
            myConnection.Close()
            If adocn IsNot Nothing AndAlso adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
        End Try

        MsgBox("Table 13 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' Starts table 14 of the chain.
        Call employee()

    End Sub

    ''' <summary>
    ''' Copies every employee record, 33 columns each, into SQLite, then empties the Access Employee
    ''' table.
    ''' </summary>
    Private Sub employee()
        Dim adocn As New ADODB.Connection
        Dim cmd As New ADODB.Command
        Dim myConnection As SQLiteConnection
        Dim str As String
        Dim reader As SQLiteDataReader
        Dim rs As New ADODB.Recordset
        myConnection = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;" &
             "Password=rm321")
        Dim sc As New SQLiteCommand("SELECT * FROM Employee", myConnection)
        Try
        myConnection.Open()
        reader = sc.ExecuteReader()

        str = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        adocn.Open(str)
        rs = adocn.Execute("SELECT * FROM Employee")

        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter
        Dim row As DataRow
        Dim com As SQLiteCommand

        Using da
            da.Fill(dt, rs)
        End Using

        Dim tx As SQLiteTransaction = myConnection.BeginTransaction()
        For Each row In dt.Rows
            ' The 33 columns in the list and the 33 parameters below must stay in the same set; a
            ' name in VALUES with no matching AddWithValue leaves that parameter unbound.
            com = New SQLiteCommand("INSERT INTO Employee (empnumber,empfn,empln,payrate,dednotes,deduction1,deduction2,deduction3,hourly,commision,EmpPass,pass1,pass2,pass3,pass4,pass5,pass6,pass7,pass8,pass9,pass10,pass11,pass12,Street,city,State,Zip,home,Cell,hire,birth,Email,Comments) VALUES (@empnumber, @empfn, @empln, @payrate, @dednotes, @deduction1, @deduction2, @deduction3, @hourly, @commision, @EmpPass, @pass1, @pass2, @pass3, @pass4, @pass5, @pass6, @pass7, @pass8, @pass9, @pass10, @pass11,@pass12, @Street, @city, @State, @Zip, @home, @Cell, @hire, @birth, @Email, @Comments)", myConnection)
            Using com
                com.Parameters.AddWithValue("@empnumber", row.Item("empnumber"))
                com.Parameters.AddWithValue("@empfn", row.Item("empfn"))
                com.Parameters.AddWithValue("@empln", row.Item("empln"))
                com.Parameters.AddWithValue("@payrate", row.Item("payrate"))
                com.Parameters.AddWithValue("@dednotes", row.Item("dednotes"))
                com.Parameters.AddWithValue("@deduction1", row.Item("deduction1"))
                com.Parameters.AddWithValue("@deduction2", row.Item("deduction2"))
                com.Parameters.AddWithValue("@deduction3", row.Item("deduction3"))
                com.Parameters.AddWithValue("@hourly", row.Item("hourly"))
                com.Parameters.AddWithValue("@commision", row.Item("commision"))
                com.Parameters.AddWithValue("@EmpPass", row.Item("EmpPass"))
                com.Parameters.AddWithValue("@pass1", row.Item("pass1"))
                com.Parameters.AddWithValue("@pass2", row.Item("pass2"))
                com.Parameters.AddWithValue("@pass3", row.Item("pass3"))
                com.Parameters.AddWithValue("@pass4", row.Item("pass4"))
                com.Parameters.AddWithValue("@pass5", row.Item("pass5"))
                com.Parameters.AddWithValue("@pass6", row.Item("pass6"))
                com.Parameters.AddWithValue("@pass7", row.Item("pass7"))
                com.Parameters.AddWithValue("@pass8", row.Item("pass8"))
                com.Parameters.AddWithValue("@pass9", row.Item("pass9"))
                com.Parameters.AddWithValue("@pass10", row.Item("pass10"))
                com.Parameters.AddWithValue("@pass11", row.Item("pass11"))
                com.Parameters.AddWithValue("@pass12", row.Item("pass12"))
                com.Parameters.AddWithValue("@Street", row.Item("Street"))
                com.Parameters.AddWithValue("@city", row.Item("city"))
                com.Parameters.AddWithValue("@State", row.Item("State"))
                com.Parameters.AddWithValue("@Zip", row.Item("Zip"))
                com.Parameters.AddWithValue("@home", row.Item("home"))
                com.Parameters.AddWithValue("@Cell", row.Item("Cell"))
                ' Date columns such as hire and birth are passed as whatever type the DataTable
                ' holds for them, so SQLite stores that value directly with no formatting step in
                ' between.
                com.Parameters.AddWithValue("@hire", row.Item("hire"))
                com.Parameters.AddWithValue("@birth", row.Item("birth"))
                com.Parameters.AddWithValue("@Email", row.Item("Email"))
                com.Parameters.AddWithValue("@Comments", row.Item("Comments"))
                com.ExecuteNonQuery()
            End Using
            k = k + 1
        Next
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."

        ' The Access employee table is cleared only once the whole loop has finished without an
        ' exception.
        rs = adocn.Execute("DELETE FROM Employee")
        adocn.Close()
        rs = Nothing
        cmd = Nothing
        adocn = Nothing

        reader.Close()
        myConnection.Close()
        Finally
            If reader IsNot Nothing Then reader.Close()
            myConnection.Close()
            If adocn IsNot Nothing AndAlso adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
        End Try

        MsgBox("Table 14 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' Starts table 15 of the chain.
        Call timeclock()

    End Sub

    ''' <summary>
    ''' Copies each time-clock row, an employee number, a date and up to three in/out pairs, into
    ''' SQLite, then empties the Access table.
    ''' </summary>
    Private Sub timeclock()
        Dim adocn As New ADODB.Connection
        Dim cmd As New ADODB.Command
        Dim myConnection As SQLiteConnection
        Dim str As String
        Dim reader As SQLiteDataReader
        Dim rs As New ADODB.Recordset
        myConnection = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;" &
             "Password=rm321")
        Dim sc As New SQLiteCommand("SELECT * FROM timeclock", myConnection)
        Try
        myConnection.Open()
        reader = sc.ExecuteReader()

        str = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        adocn.Open(str)
        rs = adocn.Execute("SELECT * FROM timeclock")

        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter
        Dim row As DataRow
        Dim com As SQLiteCommand

        Using da
            da.Fill(dt, rs)
        End Using

        Dim tx As SQLiteTransaction = myConnection.BeginTransaction()
        For Each row In dt.Rows
            ' Date is bracket-quoted so it is read as a column name; each row keeps all three
            ' in/out pairs, and a missing punch that is DBNull in Access is stored as NULL.
            com = New SQLiteCommand("INSERT INTO timeclock (empnumber,[Date],in1,out1,in2,out2,in3,out3) VALUES (@empnumber,@Date,@in1,@out1,@in2,@out2,@in3,@out3)", myConnection)
            Using com
                com.Parameters.AddWithValue("@empnumber", row.Item("empnumber"))
                com.Parameters.AddWithValue("@Date", row.Item("Date"))
                com.Parameters.AddWithValue("@in1", row.Item("in1"))
                com.Parameters.AddWithValue("@out1", row.Item("out1"))
                com.Parameters.AddWithValue("@in2", row.Item("in2"))
                com.Parameters.AddWithValue("@out2", row.Item("out2"))
                com.Parameters.AddWithValue("@in3", row.Item("in3"))
                com.Parameters.AddWithValue("@out3", row.Item("out3"))
                com.ExecuteNonQuery()
            End Using
            k = k + 1
        Next
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."

        ' The old time-clock rows are deleted from Access only after all of them have been
        ' inserted.
        rs = adocn.Execute("DELETE FROM timeclock")
        adocn.Close()
        rs = Nothing
        cmd = Nothing
        adocn = Nothing

        reader.Close()
        myConnection.Close()
        Finally
            If reader IsNot Nothing Then reader.Close()
            myConnection.Close()
            If adocn IsNot Nothing AndAlso adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
        End Try

        MsgBox("Table 15 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

        ' Passes control to the next step in the chain; this step returns only after that call has
        ' returned.
        Call floor()

    End Sub

End Class
