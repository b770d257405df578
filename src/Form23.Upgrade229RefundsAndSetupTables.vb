Imports System.Data.SQLite
Imports System.Data.OleDb
Partial Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every row of the Access Refunds table into the SQLite Refunds table. It appends to
    ''' whatever the SQLite table already holds, because no DELETE runs on the target here. It then
    ''' empties the Access table, reports the running count, and hands off to setup3 as the next
    ''' step in a fixed chain of table copies.
    ''' </summary>
    Private Sub refunds()
        Dim strcn As String, myDR As SQLiteDataReader, sdr As SQLiteCommand
        Dim mycnn As SQLiteConnection
        Dim access_cn As New ADODB.Connection
        Dim access_cm As New ADODB.Command
        Dim rs As New ADODB.Recordset
        ' Each step opens its own connection to RM.db3 in the application folder and closes it at
        ' the end, so no SQLite connection is shared between steps.
        mycnn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sdr = New SQLiteCommand("SELECT * FROM Refunds", mycnn)
        mycnn.Open()
        Try
        ' This reader stays open on the same connection through all the inserts and is closed only
        ' just before the connection itself.
        myDR = sdr.ExecuteReader
        ' The source is always rm229.mdb under C:\POS, opened through the Access ODBC driver. If
        ' the file or driver is absent, Open raises an error, and with no handler the remaining
        ' steps of the chain never run.
        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        access_cn.Open(strcn)
        rs = access_cn.Execute("SELECT * FROM Refunds")
        Dim DT As New DataTable
        ' OleDbDataAdapter.Fill has an overload that takes an ADO Recordset. It is the bridge that
        ' turns the ADODB result into an ADO.NET DataTable, so the loop below can index columns by
        ' name.
        Using DA As New OleDbDataAdapter
            DA.Fill(DT, rs)
        End Using
        Dim MR As DataRow
        Dim tx As SQLiteTransaction = mycnn.BeginTransaction()
        For Each MR In DT.Rows
            ' A new parameterised command is built for each row. MR("Date") and the other lookups
            ' use the Access column names, so a renamed or missing source column throws at that
            ' lookup. Date is bracketed so SQLite reads it as a column name.
            Using insertCmd As New SQLiteCommand("INSERT INTO Refunds ([Date],Amount,invoiceid) VALUES (@Date, @Amount, @invoiceid)", mycnn)
                insertCmd.Parameters.AddWithValue("@Date", MR("Date"))
                insertCmd.Parameters.AddWithValue("@Amount", MR("Amount"))
                insertCmd.Parameters.AddWithValue("@invoiceid", MR("invoiceid"))
                insertCmd.ExecuteNonQuery()
            End Using
            k += 1
        Next
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        ' Empties the Access Refunds table only after every row has been inserted. Once this
        ' succeeds, a second run of this step finds nothing left to copy from the source.
        rs = access_cn.Execute("DELETE FROM Refunds")
        access_cn.Close()
        rs = Nothing
        access_cm = Nothing
        access_cn = Nothing
        myDR.Close()
        mycnn.Close()
        Catch
            If myDR IsNot Nothing Then myDR.Close()
            If access_cn IsNot Nothing AndAlso access_cn.State <> ADODB.ObjectStateEnum.adStateClosed Then access_cn.Close()
            mycnn.Close()
            Throw
        End Try
        ' MsgBox blocks until the user clicks OK, so the copy pauses between tables. The "21 of
        ' 28" is fixed text and is not computed from k.
        MsgBox("Table 21 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
        ' Each step calls the next from inside itself, so the whole chain nests on the call stack.
        ' An exception in any later step propagates back up through this method too.
        setup3()
    End Sub
    ''' <summary>
    ''' Copies the setup3 rows from Access into SQLite. Unlike refunds, it first clears the SQLite
    ''' table, so the target ends up holding exactly the source rows. The Access table is left
    ''' intact.
    ''' </summary>
    Private Sub setup3()
        Dim strcn As String, myDR As SQLiteDataReader, sdr As SQLiteCommand
        Dim mycnn As SQLiteConnection
        Dim access_cn As New ADODB.Connection
        Dim access_cm As New ADODB.Command
        Dim rs As New ADODB.Recordset
        mycnn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sdr = New SQLiteCommand("SELECT * FROM setup3", mycnn)
        mycnn.Open()
        Try
        myDR = sdr.ExecuteReader
        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        access_cn.Open(strcn)
        rs = access_cn.Execute("SELECT * FROM setup3")
        Dim DT As New DataTable
        Using DA As New OleDbDataAdapter
            DA.Fill(DT, rs)
        End Using
        ' The clear runs once the Access rows are read. If opening or reading the source fails,
        ' setup3 in SQLite keeps its previous rows.
        sdr = New SQLiteCommand("DELETE FROM Setup3", mycnn)
        sdr.ExecuteNonQuery()
        Dim MR As DataRow
        For Each MR In DT.Rows
            ' menu and page plus bp1 through bp16 are copied one to one. The column list, the
            ' placeholders and the AddWithValue lines below must stay in step when a column is
            ' added.
            Using insertCmd As New SQLiteCommand("INSERT INTO setup3 (menu,page,bp1,bp2,bp3,bp4,bp5,bp6,bp7,bp8,bp9,bp10,bp11,bp12,bp13,bp14,bp15,bp16) VALUES (@menu, @page, @bp1, @bp2, @bp3, @bp4, @bp5, @bp6, @bp7, @bp8, @bp9, @bp10, @bp11, @bp12, @bp13, @bp14, @bp15, @bp16)", mycnn)
                insertCmd.Parameters.AddWithValue("@menu", MR("menu"))
                insertCmd.Parameters.AddWithValue("@page", MR("page"))
                insertCmd.Parameters.AddWithValue("@bp1", MR("bp1"))
                insertCmd.Parameters.AddWithValue("@bp2", MR("bp2"))
                insertCmd.Parameters.AddWithValue("@bp3", MR("bp3"))
                insertCmd.Parameters.AddWithValue("@bp4", MR("bp4"))
                insertCmd.Parameters.AddWithValue("@bp5", MR("bp5"))
                insertCmd.Parameters.AddWithValue("@bp6", MR("bp6"))
                insertCmd.Parameters.AddWithValue("@bp7", MR("bp7"))
                insertCmd.Parameters.AddWithValue("@bp8", MR("bp8"))
                insertCmd.Parameters.AddWithValue("@bp9", MR("bp9"))
                insertCmd.Parameters.AddWithValue("@bp10", MR("bp10"))
                insertCmd.Parameters.AddWithValue("@bp11", MR("bp11"))
                insertCmd.Parameters.AddWithValue("@bp12", MR("bp12"))
                insertCmd.Parameters.AddWithValue("@bp13", MR("bp13"))
                insertCmd.Parameters.AddWithValue("@bp14", MR("bp14"))
                insertCmd.Parameters.AddWithValue("@bp15", MR("bp15"))
                insertCmd.Parameters.AddWithValue("@bp16", MR("bp16"))
                insertCmd.ExecuteNonQuery()
            End Using
            ' k keeps climbing from its value after refunds. It only ever increments, one per
            ' inserted row.
            k += 1
        Next
        Label11.Text = "Status: " & k & " records copied..."
        access_cn.Close()
        rs = Nothing
        access_cm = Nothing
        access_cn = Nothing
        myDR.Close()
        mycnn.Close()
        Catch
            If myDR IsNot Nothing Then myDR.Close()
            If access_cn IsNot Nothing AndAlso access_cn.State <> ADODB.ObjectStateEnum.adStateClosed Then access_cn.Close()
            mycnn.Close()
            Throw
        End Try
        MsgBox("Table 22 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
        setup4()
    End Sub
    ''' <summary>
    ''' Copies the setup4 rows from Access into SQLite by the same clear-then-insert pattern as
    ''' setup3. Each row carries menu, page and the 24 Button columns, and the Access source is not
    ''' deleted.
    ''' </summary>
    Private Sub setup4()
        Dim strcn As String, myDR As SQLiteDataReader, sdr As SQLiteCommand
        Dim mycnn As SQLiteConnection
        Dim access_cn As New ADODB.Connection
        Dim access_cm As New ADODB.Command
        Dim rs As New ADODB.Recordset
        mycnn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sdr = New SQLiteCommand("SELECT * FROM setup4", mycnn)
        mycnn.Open()
        Try
        myDR = sdr.ExecuteReader
        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        access_cn.Open(strcn)
        rs = access_cn.Execute("SELECT * FROM setup4")
        Dim DT As New DataTable
        Using DA As New OleDbDataAdapter
            DA.Fill(DT, rs)
        End Using
        ' Clearing the target first means a rerun replaces the setup4 rows instead of duplicating
        ' them.
        sdr = New SQLiteCommand("DELETE FROM Setup4", mycnn)
        sdr.ExecuteNonQuery()
        Dim MR As DataRow
        For Each MR In DT.Rows
            ' Twenty-six values per row. A source row lacking any Button column throws at its MR
            ' lookup, after earlier rows of this table have already been committed.
            Using insertCmd As New SQLiteCommand("INSERT INTO setup4 (menu,page,Button1,Button2,Button3,Button4,Button5,Button6,Button7,Button8,Button9,Button10,Button11,Button12,Button13,Button14,Button15,Button16,Button17,Button18,Button19,Button20,Button21,Button22,Button23,Button24) VALUES (@menu, @page, @Button1, @Button2, @Button3, @Button4, @Button5, @Button6, @Button7, @Button8, @Button9, @Button10, @Button11, @Button12, @Button13, @Button14, @Button15, @Button16, @Button17, @Button18, @Button19, @Button20, @Button21, @Button22, @Button23, @Button24)", mycnn)
                insertCmd.Parameters.AddWithValue("@menu", MR("menu"))
                insertCmd.Parameters.AddWithValue("@page", MR("page"))
                insertCmd.Parameters.AddWithValue("@Button1", MR("Button1"))
                insertCmd.Parameters.AddWithValue("@Button2", MR("Button2"))
                insertCmd.Parameters.AddWithValue("@Button3", MR("Button3"))
                insertCmd.Parameters.AddWithValue("@Button4", MR("Button4"))
                insertCmd.Parameters.AddWithValue("@Button5", MR("Button5"))
                insertCmd.Parameters.AddWithValue("@Button6", MR("Button6"))
                insertCmd.Parameters.AddWithValue("@Button7", MR("Button7"))
                insertCmd.Parameters.AddWithValue("@Button8", MR("Button8"))
                insertCmd.Parameters.AddWithValue("@Button9", MR("Button9"))
                insertCmd.Parameters.AddWithValue("@Button10", MR("Button10"))
                insertCmd.Parameters.AddWithValue("@Button11", MR("Button11"))
                insertCmd.Parameters.AddWithValue("@Button12", MR("Button12"))
                insertCmd.Parameters.AddWithValue("@Button13", MR("Button13"))
                insertCmd.Parameters.AddWithValue("@Button14", MR("Button14"))
                insertCmd.Parameters.AddWithValue("@Button15", MR("Button15"))
                insertCmd.Parameters.AddWithValue("@Button16", MR("Button16"))
                insertCmd.Parameters.AddWithValue("@Button17", MR("Button17"))
                insertCmd.Parameters.AddWithValue("@Button18", MR("Button18"))
                insertCmd.Parameters.AddWithValue("@Button19", MR("Button19"))
                insertCmd.Parameters.AddWithValue("@Button20", MR("Button20"))
                insertCmd.Parameters.AddWithValue("@Button21", MR("Button21"))
                insertCmd.Parameters.AddWithValue("@Button22", MR("Button22"))
                insertCmd.Parameters.AddWithValue("@Button23", MR("Button23"))
                insertCmd.Parameters.AddWithValue("@Button24", MR("Button24"))
                insertCmd.ExecuteNonQuery()
            End Using
            k += 1
        Next
        Label11.Text = "Status: " & k & " records copied..."
        access_cn.Close()
        rs = Nothing
        access_cm = Nothing
        access_cn = Nothing
        myDR.Close()
        mycnn.Close()
        Catch
            If myDR IsNot Nothing Then myDR.Close()
            If access_cn IsNot Nothing AndAlso access_cn.State <> ADODB.ObjectStateEnum.adStateClosed Then access_cn.Close()
            mycnn.Close()
            Throw
        End Try
        MsgBox("Table 23 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
        setup5()
    End Sub
    ''' <summary>
    ''' Copies setup5 from Access into SQLite, clearing the target first. It covers the second block
    ''' of columns, Bp17 through Bp24, keyed by the same menu and page values as the other setup
    ''' tables.
    ''' </summary>
    Private Sub setup5()
        Dim strcn As String, myDR As SQLiteDataReader, sdr As SQLiteCommand
        Dim mycnn As SQLiteConnection
        Dim access_cn As New ADODB.Connection
        Dim access_cm As New ADODB.Command
        Dim rs As New ADODB.Recordset
        mycnn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sdr = New SQLiteCommand("SELECT * FROM setup5", mycnn)
        mycnn.Open()
        Try
        myDR = sdr.ExecuteReader
        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        access_cn.Open(strcn)
        rs = access_cn.Execute("SELECT * FROM setup5")
        Dim DT As New DataTable
        Using DA As New OleDbDataAdapter
            DA.Fill(DT, rs)
        End Using
        ' After this delete, only rows that come from the Access table will exist in setup5.
        sdr = New SQLiteCommand("DELETE FROM Setup5", mycnn)
        sdr.ExecuteNonQuery()
        Dim MR As DataRow
        For Each MR In DT.Rows
            ' AddWithValue takes its type from the source value, and a DBNull from Access is
            ' written as NULL, so empty cells copy across as nulls rather than failing.
            Using insertCmd As New SQLiteCommand("INSERT INTO setup5 (menu,page,Bp17,Bp18,Bp19,Bp20,Bp21,Bp22,Bp23,Bp24) VALUES (@menu, @page, @Bp17, @Bp18, @Bp19, @Bp20, @Bp21, @Bp22, @Bp23, @Bp24)", mycnn)
                insertCmd.Parameters.AddWithValue("@menu", MR("menu"))
                insertCmd.Parameters.AddWithValue("@page", MR("page"))
                insertCmd.Parameters.AddWithValue("@Bp17", MR("bp17"))
                insertCmd.Parameters.AddWithValue("@Bp18", MR("bp18"))
                insertCmd.Parameters.AddWithValue("@Bp19", MR("bp19"))
                insertCmd.Parameters.AddWithValue("@Bp20", MR("bp20"))
                insertCmd.Parameters.AddWithValue("@Bp21", MR("bp21"))
                insertCmd.Parameters.AddWithValue("@Bp22", MR("bp22"))
                insertCmd.Parameters.AddWithValue("@Bp23", MR("bp23"))
                insertCmd.Parameters.AddWithValue("@Bp24", MR("bp24"))
                insertCmd.ExecuteNonQuery()
            End Using
            k += 1
        Next
        Label11.Text = "Status: " & k & " records copied..."
        access_cn.Close()
        rs = Nothing
        access_cm = Nothing
        access_cn = Nothing
        myDR.Close()
        mycnn.Close()
        Catch
            If myDR IsNot Nothing Then myDR.Close()
            If access_cn IsNot Nothing AndAlso access_cn.State <> ADODB.ObjectStateEnum.adStateClosed Then access_cn.Close()
            mycnn.Close()
            Throw
        End Try
        MsgBox("Table 24 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
        setup6()
    End Sub
    ''' <summary>
    ''' Copies the setup6 settings rows from Access into SQLite, clearing the target first. These
    ''' rows hold date format, tax insertion and receipt layout fields. It ends by handing off to
    ''' MerchantWare instead of another setup step.
    ''' </summary>
    Private Sub setup6()
        Dim strcn As String, myDR As SQLiteDataReader, sdr As SQLiteCommand
        Dim mycnn As SQLiteConnection
        Dim access_cn As New ADODB.Connection
        Dim access_cm As New ADODB.Command
        Dim rs As New ADODB.Recordset
        mycnn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sdr = New SQLiteCommand("SELECT * FROM setup6", mycnn)
        mycnn.Open()
        Try
        myDR = sdr.ExecuteReader
        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        access_cn.Open(strcn)
        rs = access_cn.Execute("SELECT * FROM setup6")
        Dim DT As New DataTable
        Using DA As New OleDbDataAdapter
            DA.Fill(DT, rs)
        End Using
        sdr = New SQLiteCommand("DELETE FROM Setup6", mycnn)
        sdr.ExecuteNonQuery()
        Dim MR As DataRow
        For Each MR In DT.Rows
            ' ReceiptLogo and the other receipt fields are passed through as whatever objects the
            ' DataTable holds, with no conversion. Their stored form in SQLite therefore follows
            ' the Access column types.
            Using insertCmd As New SQLiteCommand("INSERT INTO setup6 (DateFormat,PostTaxInsertion,ReceiptFontName,ReceiptFontSize,ReceiptLogo,ReceiptBarcode,ReceiptCustomerName,ReceiptCustomerAddress,ReceiptCustomerPhone) VALUES (@DateFormat, @PostTaxInsertion, @ReceiptFontName, @ReceiptFontSize, @ReceiptLogo, @ReceiptBarcode, @ReceiptCustomerName, @ReceiptCustomerAddress, @ReceiptCustomerPhone)", mycnn)
                insertCmd.Parameters.AddWithValue("@DateFormat", MR("DateFormat"))
                insertCmd.Parameters.AddWithValue("@PostTaxInsertion", MR("PostTaxInsertion"))
                insertCmd.Parameters.AddWithValue("@ReceiptFontName", MR("ReceiptFontName"))
                insertCmd.Parameters.AddWithValue("@ReceiptFontSize", MR("ReceiptFontSize"))
                insertCmd.Parameters.AddWithValue("@ReceiptLogo", MR("ReceiptLogo"))
                insertCmd.Parameters.AddWithValue("@ReceiptBarcode", MR("ReceiptBarcode"))
                insertCmd.Parameters.AddWithValue("@ReceiptCustomerName", MR("ReceiptCustomerName"))
                insertCmd.Parameters.AddWithValue("@ReceiptCustomerAddress", MR("ReceiptCustomerAddress"))
                insertCmd.Parameters.AddWithValue("@ReceiptCustomerPhone", MR("ReceiptCustomerPhone"))
                insertCmd.ExecuteNonQuery()
            End Using
            ' The count shown after this table includes every row from refunds onward.
            k += 1
        Next
        Label11.Text = "Status: " & k & " records copied..."
        access_cn.Close()
        rs = Nothing
        access_cm = Nothing
        access_cn = Nothing
        myDR.Close()
        mycnn.Close()
        Catch
            If myDR IsNot Nothing Then myDR.Close()
            If access_cn IsNot Nothing AndAlso access_cn.State <> ADODB.ObjectStateEnum.adStateClosed Then access_cn.Close()
            mycnn.Close()
            Throw
        End Try
        MsgBox("Table 25 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
        ' After table 25 the chain continues in MerchantWare.
        MerchantWare()
    End Sub
    ''' <summary>
    ''' Runs as the last copy step. It appends Access appointments to the SQLite Appointments table
    ''' without clearing it first, then empties the Access table. It then runs the two upgrade
    ''' routines, restores the cursor, tells the user, and restarts the application so the migrated
    ''' data is loaded fresh.
    ''' </summary>
    Private Sub appointments()
        Dim strcn As String, myDR As SQLiteDataReader, sdr As SQLiteCommand
        Dim mycnn As SQLiteConnection
        Dim access_cn As New ADODB.Connection
        Dim access_cm As New ADODB.Command
        Dim rs As New ADODB.Recordset
        mycnn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
        sdr = New SQLiteCommand("SELECT * FROM Appointments", mycnn)
        mycnn.Open()
        Try
        myDR = sdr.ExecuteReader
        strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        access_cn.Open(strcn)
        rs = access_cn.Execute("SELECT * FROM Appointments")
        Dim DT As New DataTable
        Using DA As New OleDbDataAdapter
            DA.Fill(DT, rs)
        End Using
        Dim MR As DataRow
        Dim tx As SQLiteTransaction = mycnn.BeginTransaction()
        For Each MR In DT.Rows
            ' Both FromTime and FromTime1 are copied along with ToTime, so all three time values
            ' reach the new row unchanged. Date is bracketed as in refunds.
            Using insertCmd As New SQLiteCommand("INSERT INTO Appointments (FromTime,FromTime1,ToTime,[Date],Name,phone,Comments,employee) VALUES (@FromTime, @FromTime1, @ToTime, @Date, @Name, @phone, @Comments, @employee)", mycnn)
                insertCmd.Parameters.AddWithValue("@FromTime", MR("FromTime"))
                insertCmd.Parameters.AddWithValue("@FromTime1", MR("FromTime1"))
                insertCmd.Parameters.AddWithValue("@ToTime", MR("ToTime"))
                insertCmd.Parameters.AddWithValue("@Date", MR("Date"))
                insertCmd.Parameters.AddWithValue("@Name", MR("Name"))
                insertCmd.Parameters.AddWithValue("@phone", MR("phone"))
                insertCmd.Parameters.AddWithValue("@Comments", MR("Comments"))
                insertCmd.Parameters.AddWithValue("@employee", MR("employee"))
                insertCmd.ExecuteNonQuery()
            End Using
            k += 1
        Next
        tx.Commit()
        Label11.Text = "Status: " & k & " records copied..."
        ' As in refunds, the source table is emptied only after the copy loop has finished without
        ' error.
        rs = access_cn.Execute("DELETE FROM Appointments")
        access_cn.Close()
        rs = Nothing
        access_cm = Nothing
        access_cn = Nothing
        myDR.Close()
        mycnn.Close()
        Catch
            If myDR IsNot Nothing Then myDR.Close()
            If access_cn IsNot Nothing AndAlso access_cn.State <> ADODB.ObjectStateEnum.adStateClosed Then access_cn.Close()
            mycnn.Close()
            Throw
        End Try
        ' The button and supply-price upgrades run only after the connections are closed and every
        ' table in the chain has been copied. If the copy fails part way, they are skipped.
        UpgradeToNewButtons()
        UpgradeSupplyPricesInCrossTable()
        ' Restores the default cursor before the final message box, so the user is not shown a
        ' busy cursor while confirming.
        Me.Cursor = Cursors.Default
        MsgBox("Upgrade completed successfully!" & vbLf & "The software will restart now, in order for these changes to take effect.", MsgBoxStyle.OkOnly, "Information")
        ' Calls Form1's Button7_Click handler directly with a Nothing sender and empty EventArgs.
        ' That handler must not rely on its sender being a real control.
        Form1.Button7_Click(Nothing, New EventArgs)
        ' Application.Restart shuts this instance down and starts a new one, so nothing placed
        ' after this call can be relied on to run.
        Application.Restart()
    End Sub
End Class
