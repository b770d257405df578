Imports System
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Windows.Forms
Imports System.IO
Imports RM.InvIO
Imports SIM.Printing
Imports SIM.Helper
Imports System.Data
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json.Linq
Partial Friend Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the payment-gateway accounts from the Access database into SQLite, empties the Access
    ''' table, then hands control to PCCharge. Unlike the SQL Server Compact methods, it loads all
    ''' source rows into a DataTable before writing anything, instead of streaming them through a
    ''' reader.
    ''' </summary>
    Private Sub MerchantWare()
        Dim src As String
        Dim adoCommand As ADODB.Command
        Dim con1 As System.Data.SQLite.SQLiteConnection
        Dim Access As New ADODB.Connection
        Dim dt As DataTable
        Dim SQLiteReader As System.Data.SQLite.SQLiteDataReader
        Dim dtrOW As DataRow
        Dim cmdInsertRow As System.Data.SQLite.SQLiteCommand
        Dim dtr As ADODB.Recordset
        dtr = New ADODB.Recordset
        adoCommand = New ADODB.Command
        ' Target database in the application folder, the same file every method in these chains
        ' writes to. Each method opens and closes its own connection, so none depends on another's
        ' being open.
        con1 = New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath & "\RM.db3;Password=rm321")
        Dim SQLiteCom As New System.Data.SQLite.SQLiteCommand("SELECT * FROM MerchantWare", con1)
        con1.Open()

        SQLiteReader = SQLiteCom.ExecuteReader

        ' ODBC connection string for the Access driver. The database file is found through the
        ' given default directory, not through the application folder.
        src = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
        Try
        Access.Open(src)
        ' Execute returns an ADO Recordset of the source rows, which is consumed only by the
        ' adapter below.
        dtr = Access.Execute("SELECT * FROM MerchantWare")
        dt = New DataTable

        ' Fill has an overload that takes an ADO Recordset and copies its rows and columns into
        ' the DataTable, so the adapter needs no connection or command of its own here.
        Using adapter As New OleDb.OleDbDataAdapter
            adapter.Fill(dt, dtr)
        End Using

        ' loop through each row in MerchantWare and copy into db
        Dim tx As System.Data.SQLite.SQLiteTransaction = con1.BeginTransaction()
        For Each dtrOW In dt.Rows
            ' A new command is built for each row so it carries only that row's four parameters,
            ' and the Using block disposes it before the next row.
            cmdInsertRow = New System.Data.SQLite.SQLiteCommand("INSERT INTO MerchantWare (accountname,SiteID,Key1,ForcedDuplicates) VALUES (@accountname, @SiteID, @Key1, @ForcedDuplicates)", con1)

            Using cmdInsertRow
                cmdInsertRow.Parameters.AddWithValue("@accountname", dtrOW("accountname"))
                cmdInsertRow.Parameters.AddWithValue("@SiteID", dtrOW("SiteID"))
                ' The source column is named Key while the target column is Key1. This is the only
                ' place where a column name differs between the two MerchantWare tables.
                cmdInsertRow.Parameters.AddWithValue("@Key1", dtrOW("Key"))
                cmdInsertRow.Parameters.AddWithValue("@ForcedDuplicates", dtrOW("ForcedDuplicates"))
                cmdInsertRow.ExecuteNonQuery()
            End Using
            k += 1
        Next
        tx.Commit()
        ' Written once after the loop, for example "Status: 12 records copied..." when k has
        ' reached 12.
        Label11.Text = "Status: " + CStr(k) + " records copied..."
        ' The Access table is emptied only after every row has been inserted. If any insert
        ' throws, the method leaves before this line, so the source keeps all its rows and none
        ' stay in SQLite.
        dtr = Access.Execute("DELETE FROM MerchantWare")

        Finally
        If Access.State = ADODB.ObjectStateEnum.adStateOpen Then Access.Close()
        dtr = Nothing
        adoCommand = Nothing
        Access = Nothing
        SQLiteReader.Close()
        con1.Close()
        End Try
        ' MsgBox is modal, so the next table's copy does not start until the user closes this
        ' message.
        MsgBox("Table 26 of 28 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        PCCharge()
    End Sub

    ''' <summary>
    ''' Copies no rows: it only announces the next table number and passes control on to
    ''' appointments.
    ''' </summary>
    Private Sub PCCharge()
        MsgBox("Table 27 of 28 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        appointments()
    End Sub

    ''' <summary>
    ''' Starts the SQL Server Compact chain by copying the Setup settings into SQLite, keeping the
    ''' database version already stored in SQLite, then calling invoiceSDF. Each later method calls
    ''' the next in turn, so the tables are always copied in this fixed order.
    ''' </summary>
    Private Sub SetupSDF()
        'Retrieve data
        Dim con As New SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        ' The SELECT and DELETE share one source connection, and the DELETE runs only after the
        ' loop has read and inserted every row.
        Dim SDFCom As New SqlServerCe.SqlCeCommand("SELECT * FROM Setup", con)
        Dim SQLDelete As New SqlServerCe.SqlCeCommand("DELETE FROM Setup", con)
        Dim SDFReader As SqlServerCe.SqlCeDataReader
        con.Open()
        SDFReader = SDFCom.ExecuteReader
        'insert data
        Dim connection As New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath & "\RM.db3;Password=rm321")
        ' The existing SQLite Setup table is read first to save its dbver. The delete below clears
        ' that table, and the inserted rows then take their dbver from here instead of from the
        ' source.
        Dim SQLiteCom1 As New System.Data.SQLite.SQLiteCommand("SELECT * FROM Setup", connection)
        Dim dbver As String = Nothing
        connection.Open()
        Try
        Dim reader As System.Data.SQLite.SQLiteDataReader = SQLiteCom1.ExecuteReader()
        ' With several Setup rows the last row read wins, and with none dbver stays Nothing.
        While reader.Read()
            dbver = reader.Item("dbver").ToString()
        End While
        reader.Close()

        ' Clearing the target Setup table must come after the dbver read above, or the version
        ' would be lost. It also means the source rows replace the target's settings instead of
        ' being added to them.
        Dim SQLDelete1 As New System.Data.SQLite.SQLiteCommand("DELETE FROM Setup", connection)
        SQLDelete1.ExecuteNonQuery()

        ' Values are passed through exactly as read, so a DBNull source column is bound as NULL in
        ' SQLite.
        While SDFReader.Read()
            Using cmdInsertRow As New System.Data.SQLite.SQLiteCommand("INSERT INTO Setup (CompanyName,companyphone,companyaddress,Managerpass,register,location,Printer ,custinfo ,barcode ,endmsg ,endmsg2 ,endmsg3,Curency ,printeroff ,logo ,drawer, cashdrawerstring ,barcodefont,tax1,tax2, invnum, CustNum ,ReceiptPrinter ,ReportsPrinter, BarcodePrinter,bDayNote ,bDayNoteDays,horizontalreceiptmargin ,decimals,PolePORT, PoleChars,CCProcessing, ScalePort,TaxCodependent, KitchenPrinter, BarPrinter, backup1, dbver, AutoComplete) VALUES (@CompanyName, @companyphone, @companyaddress, @Managerpass, @register, @location, @Printer , @custinfo , @barcode , @endmsg , @endmsg2 , @endmsg3, @Curency , @printeroff , @logo , @drawer, @cashdrawerstring , @barcodefont, @tax1, @tax2, @invnum, @CustNum , @ReceiptPrinter , @ReportsPrinter, @BarcodePrinter, @bDayNote , @bDayNoteDays, @horizontalreceiptmargin , @decimals, @PolePORT, @PoleChars, @CCProcessing, @ScalePort, @TaxCodependent, @KitchenPrinter, @BarPrinter, @backup1, @dbver, @AutoComplete)", connection)
                cmdInsertRow.Parameters.AddWithValue("@CompanyName", SDFReader("CompanyName"))
                cmdInsertRow.Parameters.AddWithValue("@companyphone", SDFReader("companyphone"))
                cmdInsertRow.Parameters.AddWithValue("@companyaddress", SDFReader("companyaddress"))
                cmdInsertRow.Parameters.AddWithValue("@Managerpass", SDFReader("Managerpass"))
                cmdInsertRow.Parameters.AddWithValue("@register", SDFReader("register"))
                cmdInsertRow.Parameters.AddWithValue("@location", SDFReader("Location"))
                cmdInsertRow.Parameters.AddWithValue("@Printer", SDFReader("Printer"))
                cmdInsertRow.Parameters.AddWithValue("@custinfo", SDFReader("custinfo"))
                cmdInsertRow.Parameters.AddWithValue("@barcode", SDFReader("barcode"))
                cmdInsertRow.Parameters.AddWithValue("@endmsg", SDFReader("endmsg"))
                cmdInsertRow.Parameters.AddWithValue("@endmsg2", SDFReader("endmsg2"))
                cmdInsertRow.Parameters.AddWithValue("@endmsg3", SDFReader("endmsg3"))
                cmdInsertRow.Parameters.AddWithValue("@Curency", SDFReader("Curency"))
                cmdInsertRow.Parameters.AddWithValue("@printeroff", SDFReader("printeroff"))
                cmdInsertRow.Parameters.AddWithValue("@logo", SDFReader("logo"))
                cmdInsertRow.Parameters.AddWithValue("@drawer", SDFReader("drawer"))
                cmdInsertRow.Parameters.AddWithValue("@cashdrawerstring", SDFReader("cashdrawerstring"))
                cmdInsertRow.Parameters.AddWithValue("@barcodefont", SDFReader("barcodefont"))
                cmdInsertRow.Parameters.AddWithValue("@tax1", SDFReader("tax1"))
                cmdInsertRow.Parameters.AddWithValue("@tax2", SDFReader("tax2"))
                cmdInsertRow.Parameters.AddWithValue("@invnum", SDFReader("invnum"))
                cmdInsertRow.Parameters.AddWithValue("@CustNum", SDFReader("CustNum"))
                cmdInsertRow.Parameters.AddWithValue("@ReceiptPrinter", SDFReader("ReceiptPrinter"))
                cmdInsertRow.Parameters.AddWithValue("@ReportsPrinter", SDFReader("ReportsPrinter"))
                cmdInsertRow.Parameters.AddWithValue("@BarcodePrinter", SDFReader("BarcodePrinter"))
                cmdInsertRow.Parameters.AddWithValue("@bDayNote", SDFReader("bDayNote"))
                cmdInsertRow.Parameters.AddWithValue("@bDayNoteDays", SDFReader("bDayNoteDays"))
                cmdInsertRow.Parameters.AddWithValue("@horizontalreceiptmargin", SDFReader("horizontalreceiptmargin"))
                cmdInsertRow.Parameters.AddWithValue("@decimals", SDFReader("decimals"))
                cmdInsertRow.Parameters.AddWithValue("@PolePORT", SDFReader("PolePORT"))
                cmdInsertRow.Parameters.AddWithValue("@PoleChars", SDFReader("PoleChars"))
                cmdInsertRow.Parameters.AddWithValue("@CCProcessing", SDFReader("CCProcessing"))
                cmdInsertRow.Parameters.AddWithValue("@ScalePort", SDFReader("ScalePORT"))
                cmdInsertRow.Parameters.AddWithValue("@TaxCodependent", SDFReader("TaxCodependent"))
                cmdInsertRow.Parameters.AddWithValue("@KitchenPrinter", SDFReader("KitchenPrinter"))
                cmdInsertRow.Parameters.AddWithValue("@BarPrinter", SDFReader("BarPrinter"))
                cmdInsertRow.Parameters.AddWithValue("@backup1", SDFReader("backup1"))
                ' The only column not taken from the source. It holds the SQLite database's own
                ' version read above, so the target keeps its version value after the copy.
                cmdInsertRow.Parameters.AddWithValue("@dbver", dbver)
                cmdInsertRow.Parameters.AddWithValue("@AutoComplete", SDFReader("AutoComplete"))
                cmdInsertRow.ExecuteNonQuery()
            End Using
            ' Adds each inserted row to the shared total.
            k += 1
        End While
        Label11.Text = "Status: " + CStr(k) + " records copied..."
        ' Empties the source Setup table only after every row has been inserted. An exception from
        ' any insert skips this line and leaves the source intact.
        SQLDelete.ExecuteNonQuery()
        SDFReader.Close()
        con.Close()
        connection.Close()
        Catch
            SDFReader.Close()
            con.Close()
            connection.Close()
            Throw
        End Try
        MsgBox("Table 1 of 36 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        ' Continues the chain. Everything after this call finishes before SetupSDF itself returns,
        ' so the whole compact-file copy runs as one nested call stack.
        invoiceSDF()
    End Sub

    ''' <summary>
    ''' Copies invoice headers from the compact file into SQLite, empties the source table and calls
    ''' inventorySDF. The SQLite invoice table is not cleared first, so the copied rows are added to
    ''' whatever it already holds.
    ''' </summary>
    Private Sub invoiceSDF()
        'Retrieve data
        Dim con As New SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SDFCom As New SqlServerCe.SqlCeCommand("SELECT * FROM invoice", con)
        Dim SQLDelete As New SqlServerCe.SqlCeCommand("DELETE FROM invoice", con)
        Dim SDFReader As SqlServerCe.SqlCeDataReader
        con.Open()
        SDFReader = SDFCom.ExecuteReader
        'insert data
        Dim connection As New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath & "\RM.db3;Password=rm321")
        connection.Open()
        Try
        ' Rows are read and inserted one at a time while the source reader stays open, in one
        ' transaction committed after the loop.
        Dim tx As System.Data.SQLite.SQLiteTransaction = connection.BeginTransaction()
        While SDFReader.Read()
            ' Date and Time are wrapped in square brackets, which SQLite accepts as identifier
            ' quoting, so both are read as column names.
            Using cmdInsertRow As New System.Data.SQLite.SQLiteCommand("INSERT INTO invoice (invoiceid,[Date],[Time],salesperson,register,locationorsource,payment,MultiPayAmnts,Refunded) VALUES (@invoiceid, @Date, @Time, @salesperson, @register, @locationorsource, @payment, @MultiPayAmnts, @Refunded)", connection)
                cmdInsertRow.Parameters.AddWithValue("@invoiceid", SDFReader("invoiceid"))
                cmdInsertRow.Parameters.AddWithValue("@Date", SDFReader("Date"))
                cmdInsertRow.Parameters.AddWithValue("@Time", SDFReader("Time"))
                cmdInsertRow.Parameters.AddWithValue("@salesperson", SDFReader("salesperson"))
                cmdInsertRow.Parameters.AddWithValue("@register", SDFReader("register"))
                cmdInsertRow.Parameters.AddWithValue("@locationorsource", SDFReader("locationorsource"))
                cmdInsertRow.Parameters.AddWithValue("@payment", SDFReader("payment"))
                cmdInsertRow.Parameters.AddWithValue("@MultiPayAmnts", SDFReader("MultiPayAmnts"))
                cmdInsertRow.Parameters.AddWithValue("@Refunded", SDFReader("Refunded"))
                cmdInsertRow.ExecuteNonQuery()
            End Using
            k += 1
        End While
        tx.Commit()
        Label11.Text = "Status: " + CStr(k) + " records copied..."
        ' Source invoices are removed only once the loop has finished without an exception.
        SQLDelete.ExecuteNonQuery()
        SDFReader.Close()
        con.Close()
        connection.Close()
        Catch
            SDFReader.Close()
            con.Close()
            connection.Close()
            Throw
        End Try
        MsgBox("Table 2 of 36 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        inventorySDF()
    End Sub


    ''' <summary>
    ''' Copies inventory items, including supply price, markup class and stock, from the compact
    ''' file into SQLite, empties the source table and calls supplierSDF. Like invoiceSDF, it adds
    ''' to the target table rather than replacing its rows.
    ''' </summary>
    Private Sub inventorySDF()
        'Retrieve data
        Dim con As New SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SDFCom As New SqlServerCe.SqlCeCommand("SELECT * FROM inventory", con)
        Dim SQLDelete As New SqlServerCe.SqlCeCommand("DELETE FROM inventory", con)
        Dim SDFReader As SqlServerCe.SqlCeDataReader
        con.Open()
        SDFReader = SDFCom.ExecuteReader
        'insert data
        Dim connection As New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath & "\RM.db3;Password=rm321")
        connection.Open()
        Try
        Dim tx As System.Data.SQLite.SQLiteTransaction = connection.BeginTransaction()
        While SDFReader.Read()
            ' The fourteen columns are copied one to one under the same names. If a column is
            ' missing from the source, the reader's lookup by name throws before this row is
            ' inserted.
            Using cmdInsertRow As New System.Data.SQLite.SQLiteCommand("INSERT INTO inventory (itemid,supplyprice,datesupplied,Class,weighed,invoicepath,supplierid,markup,Itemdescription,Dtq,Stock,Lsa,Lsan,Comm) VALUES (@itemid, @supplyprice, @datesupplied, @Class, @weighed, @invoicepath, @supplierid, @markup,@Itemdescription, @Dtq, @Stock, @Lsa, @Lsan, @Comm)", connection)
                cmdInsertRow.Parameters.AddWithValue("@itemid", SDFReader("itemid"))
                cmdInsertRow.Parameters.AddWithValue("@supplyprice", SDFReader("supplyprice"))
                cmdInsertRow.Parameters.AddWithValue("@datesupplied", SDFReader("datesupplied"))
                cmdInsertRow.Parameters.AddWithValue("@Class", SDFReader("Class"))
                cmdInsertRow.Parameters.AddWithValue("@weighed", SDFReader("weighed"))
                cmdInsertRow.Parameters.AddWithValue("@invoicepath", SDFReader("invoicepath"))
                cmdInsertRow.Parameters.AddWithValue("@supplierid", SDFReader("supplierid"))
                cmdInsertRow.Parameters.AddWithValue("@markup", SDFReader("markup"))
                cmdInsertRow.Parameters.AddWithValue("@Itemdescription", SDFReader("Itemdescription"))
                cmdInsertRow.Parameters.AddWithValue("@Dtq", SDFReader("Dtq"))
                cmdInsertRow.Parameters.AddWithValue("@Stock", SDFReader("Stock"))
                cmdInsertRow.Parameters.AddWithValue("@Lsa", SDFReader("Lsa"))
                cmdInsertRow.Parameters.AddWithValue("@Lsan", SDFReader("Lsan"))
                cmdInsertRow.Parameters.AddWithValue("@Comm", SDFReader("Comm"))
                cmdInsertRow.ExecuteNonQuery()
            End Using
            k += 1
        End While
        tx.Commit()
        Label11.Text = "Status: " + CStr(k) + " records copied..."
        ' Source inventory is cleared only after every item has been written to SQLite.
        SQLDelete.ExecuteNonQuery()
        SDFReader.Close()
        con.Close()
        connection.Close()
        Catch
            SDFReader.Close()
            con.Close()
            connection.Close()
            Throw
        End Try
        MsgBox("Table 3 of 36 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        supplierSDF()

    End Sub

    ''' <summary>
    ''' Copies supplier rows of four columns each, adds them to the SQLite supplier table, empties
    ''' the source table and calls markupSDF.
    ''' </summary>
    Private Sub supplierSDF()
        'Retrieve data
        Dim con As New SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SDFCom As New SqlServerCe.SqlCeCommand("SELECT * FROM supplier", con)
        Dim SQLDelete As New SqlServerCe.SqlCeCommand("DELETE FROM supplier", con)
        Dim SDFReader As SqlServerCe.SqlCeDataReader
        con.Open()
        SDFReader = SDFCom.ExecuteReader
        'insert data
        Dim connection As New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath & "\RM.db3;Password=rm321")
        connection.Open()
        Try
        Dim tx As System.Data.SQLite.SQLiteTransaction = connection.BeginTransaction()
        While SDFReader.Read()
            Using cmdInsertRow As New System.Data.SQLite.SQLiteCommand("INSERT INTO supplier (supplierweb,supplierservice,Comments,supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", connection)
                cmdInsertRow.Parameters.AddWithValue("@supplierweb", SDFReader("supplierweb"))
                cmdInsertRow.Parameters.AddWithValue("@supplierservice", SDFReader("supplierservice"))
                cmdInsertRow.Parameters.AddWithValue("@Comments", SDFReader("Comments"))
                cmdInsertRow.Parameters.AddWithValue("@supplierid", SDFReader("supplierid"))

                cmdInsertRow.ExecuteNonQuery()
            End Using
            k += 1
        End While
        tx.Commit()
        Label11.Text = "Status: " + CStr(k) + " records copied..."
        ' Runs after the loop, so the source suppliers survive any failed insert.
        SQLDelete.ExecuteNonQuery()
        SDFReader.Close()
        con.Close()
        connection.Close()
        Catch
            SDFReader.Close()
            con.Close()
            connection.Close()
            Throw
        End Try
        MsgBox("Table 4 of 36 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        markupSDF()
    End Sub


    ''' <summary>
    ''' Copies tax classes, where each Markup row pairs a Class with its tax and tax2 values. Rows
    ''' are added to the target, the source is emptied, and customerSDF follows.
    ''' </summary>
    Private Sub markupSDF()
        'Retrieve data
        Dim con As New SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SDFCom As New SqlServerCe.SqlCeCommand("SELECT * FROM Markup", con)
        Dim SQLDelete As New SqlServerCe.SqlCeCommand("DELETE FROM Markup", con)
        Dim SDFReader As SqlServerCe.SqlCeDataReader
        con.Open()
        SDFReader = SDFCom.ExecuteReader
        'insert data
        Dim connection As New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath & "\RM.db3;Password=rm321")
        connection.Open()
        Try
        Dim tx As System.Data.SQLite.SQLiteTransaction = connection.BeginTransaction()
        While SDFReader.Read()
            Using cmdInsertRow As New System.Data.SQLite.SQLiteCommand("INSERT INTO Markup (Class,tax,tax2) VALUES (@Class, @tax, @tax2)", connection)
                cmdInsertRow.Parameters.AddWithValue("@Class", SDFReader("Class"))
                cmdInsertRow.Parameters.AddWithValue("@tax", SDFReader("tax"))
                cmdInsertRow.Parameters.AddWithValue("@tax2", SDFReader("tax2"))

                cmdInsertRow.ExecuteNonQuery()
            End Using
            k += 1
        End While
        tx.Commit()
        Label11.Text = "Status: " + CStr(k) + " records copied..."
        ' The source Markup table is emptied only after all its rows have been copied.
        SQLDelete.ExecuteNonQuery()
        SDFReader.Close()
        con.Close()
        connection.Close()
        Catch
            SDFReader.Close()
            con.Close()
            connection.Close()
            Throw
        End Try
        MsgBox("Table 5 of 36 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        customerSDF()
    End Sub

    ''' <summary>
    ''' Copies customers into SQLite, empties the source table and calls crossSDF. Unlike the
    ''' invoice, inventory, supplier and markup methods, it clears the target Customer table first,
    ''' so afterwards that table holds only the copied rows.
    ''' </summary>
    Private Sub customerSDF()
        'Retrieve data
        Dim con As New SqlServerCe.SqlCeConnection("Data Source=" + Application.StartupPath & "\rm.sdf;Encrypt Database=True;Password=rm321;File Mode=shared read;Persist Security Info=False")
        Dim SDFCom As New SqlServerCe.SqlCeCommand("SELECT * FROM Customer", con)
        Dim SQLDelete As New SqlServerCe.SqlCeCommand("DELETE FROM Customer", con)
        Dim SDFReader As SqlServerCe.SqlCeDataReader
        con.Open()
        SDFReader = SDFCom.ExecuteReader
        'insert data
        Dim connection As New System.Data.SQLite.SQLiteConnection("Data Source=" + Application.StartupPath & "\RM.db3;Password=rm321")
        connection.Open()
        Try
        ' Runs before any insert, so customers already in SQLite are replaced rather than mixed
        ' with the copied ones.
        Dim SQLDelete1 As New System.Data.SQLite.SQLiteCommand("DELETE FROM Customer", connection)
        SQLDelete1.ExecuteNonQuery()
        While SDFReader.Read()
            ' Work is bracketed as an identifier, and Picture is passed as whatever object the
            ' reader returns for that column.
            Using cmdInsertRow As New System.Data.SQLite.SQLiteCommand("INSERT INTO Customer (customerid,FName,Lname,mi, Address, city, State, Zip, Country, home, Cell,[Work], Email, birthdate, Picture, Comments, comment2, comment3, specialssent) VALUES (@customerid, @FName, @Lname, @mi, @Address, @city, @State, @Zip, @Country, @home, @Cell, @work, @Email, @birthdate, @Picture, @Comments, @comment2, @comment3, @specialssent)", connection)
                cmdInsertRow.Parameters.AddWithValue("@customerid", SDFReader("customerid"))
                cmdInsertRow.Parameters.AddWithValue("@FName", SDFReader("FName"))
                cmdInsertRow.Parameters.AddWithValue("@Lname", SDFReader("Lname"))
                cmdInsertRow.Parameters.AddWithValue("@mi", SDFReader("mi"))
                cmdInsertRow.Parameters.AddWithValue("@Address", SDFReader("Address"))
                cmdInsertRow.Parameters.AddWithValue("@city", SDFReader("city"))
                cmdInsertRow.Parameters.AddWithValue("@State", SDFReader("State"))
                cmdInsertRow.Parameters.AddWithValue("@Zip", SDFReader("Zip"))
                cmdInsertRow.Parameters.AddWithValue("@Country", SDFReader("Country"))
                cmdInsertRow.Parameters.AddWithValue("@home", SDFReader("home"))
                cmdInsertRow.Parameters.AddWithValue("@Cell", SDFReader("Cell"))
                cmdInsertRow.Parameters.AddWithValue("@work", SDFReader("work"))
                cmdInsertRow.Parameters.AddWithValue("@Email", SDFReader("Email"))
                cmdInsertRow.Parameters.AddWithValue("@birthdate", SDFReader("birthdate"))
                cmdInsertRow.Parameters.AddWithValue("@Picture", SDFReader("Picture"))
                cmdInsertRow.Parameters.AddWithValue("@Comments", SDFReader("Comments"))
                cmdInsertRow.Parameters.AddWithValue("@comment2", SDFReader("comment2"))
                cmdInsertRow.Parameters.AddWithValue("@comment3", SDFReader("comment3"))
                cmdInsertRow.Parameters.AddWithValue("@specialssent", SDFReader("specialssent"))
                cmdInsertRow.ExecuteNonQuery()
            End Using
            k += 1
        End While
        Label11.Text = "Status: " + CStr(k) + " records copied..."
        ' Customers are removed from the compact file only after every insert has succeeded.
        SQLDelete.ExecuteNonQuery()
        SDFReader.Close()
        con.Close()
        connection.Close()
        Catch
            SDFReader.Close()
            con.Close()
            connection.Close()
            Throw
        End Try
        MsgBox("Table 6 of 36 was copied succesfully, moving on to the next table now.", vbInformation, "Information")
        ' Hands off to the next table in the chain once the customer copy and its message are
        ' done.
        crossSDF()
    End Sub
End Class
