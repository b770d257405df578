Imports System.Data.SQLite
Imports System.Management
Imports System.Security.Permissions

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a tip to an invoice that is already stored, found by OriginalInvoiceID. It runs four
    ''' steps in order, each on its own connection. First it makes sure a TIP inventory item exists
    ''' and carries the current amount. Next it makes sure a TIP tax class with zero taxes exists,
    ''' then that a NONE supplier row exists. Last it appends a tip line directly to the invoice's
    ''' line table. Nothing runs unless the amount is above zero.
    ''' </summary>
    Public Sub AddTipInDataBaseAsItem(ByRef OriginalInvoiceID As String, ByRef TipAmount As Single)
        If IsNumeric(TipAmount) = True Then
            ' Tip is not declared in this method, so the amount set here stays available after the
            ' call returns.
            Tip = TipAmount
        Else
            Tip = 0
        End If
        ' Zero and negative amounts skip every database step, so no inventory, markup, supplier or
        ' invoice row is touched.
        If Tip > 0 Then
            Dim Tipid As String = "TIP"
            Dim Tipdsc As String = "TIP / Gratuity"
            ' The Single is turned into text under the current culture, e.g. 5.5 becomes "5.5".
            ' That text goes into both the inventory price and the invoice line.
            Dim Tipprice As String = Tip
            Dim Taxx As String = 0
            Dim Taxx2 As Single = 0
            Dim FoundTip As Boolean
            ' OpenInventory runs before SQLConnectionString, SqlCommandString and TableString are
            ' read. Each later block calls its own Open routine the same way, which ties each
            ' block to its own table.
            OpenInventory()
            Dim SqlConnection1 As New SQLiteConnection(SQLConnectionString)
            Dim Command1 As New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            Dim Reader1 As SQLiteDataReader
            Reader1 = Command1.ExecuteReader()
            ' Scans every row until it finds itemid TIP. The UPDATE runs on the same connection
            ' while the reader is still open.
            Do While Reader1.Read()
                If Tipid = Reader1("itemid") Then
                    FoundTip = True
                    ' Refreshes the description and price on each call, so the stored TIP item
                    ' always holds the most recent tip amount with zero markup.
                    Dim command As New SQLite.SQLiteCommand("UPDATE " + TableString + " SET itemdescription = @itemdescription, supplyprice = @supplyprice, markup = @markup, class = @class WHERE itemid = @itemid", SqlConnection1)
                    command.Parameters.AddWithValue("@itemdescription", Tipdsc)
                    command.Parameters.AddWithValue("@supplyprice", Tipprice)
                    command.Parameters.AddWithValue("@markup", "0")
                    command.Parameters.AddWithValue("@class", "TIP")
                    command.Parameters.AddWithValue("@itemid", UCase(Trim(Tipid)))
                    command.ExecuteNonQuery()
                    Exit Do
                End If
            Loop
            ' Creates the TIP item only when the scan found none, so repeated tips never make a
            ' duplicate inventory row.
            If FoundTip = False Then
                Dim command As New SQLite.SQLiteCommand("INSERT INTO " + TableString + " " _
                              & "(ItemID,itemdescription,supplyprice,markup,datesupplied,Class,dtq,comm) " _
                              & "VALUES (@ItemID,@itemdescription,@supplyprice,@markup,@datesupplied,@Class,@dtq,@comm)", SqlConnection1)
                command.Parameters.AddWithValue("@ItemID", UCase(Trim(Tipid)))
                command.Parameters.AddWithValue("@itemdescription", Tipdsc)
                command.Parameters.AddWithValue("@supplyprice", Tipprice)
                command.Parameters.AddWithValue("@markup", "0")
                ' Formatting today's date as a short date string and parsing it back drops the
                ' time of day, so only the calendar date is stored.
                command.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                command.Parameters.AddWithValue("@Class", "TIP")
                command.Parameters.AddWithValue("@dtq", 1)
                command.Parameters.AddWithValue("@comm", 100)
                command.ExecuteNonQuery()
            End If
            ' The reader is closed before the connection, and the shared strings are switched to
            ' the next table.
            Reader1.Close()
            SqlConnection1.Close()

            OpenMarkup()
            SqlConnection1 = New SQLiteConnection(SQLConnectionString)
            Command1 = New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            Reader1 = Command1.ExecuteReader()
            Dim foundwhat As Boolean

            ' The TIP tax class is looked up by Class. The first match stops the scan.
            Do While Reader1.Read()
                If Reader1("Class") = "TIP" Then
                    foundwhat = True

                    ' Sets both tax rates to zero on every markup row of class TIP, so a tip is
                    ' never taxed even if several such rows exist.
                    Dim command = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET tax = @tax, tax2=@tax2 WHERE Class = @Class", SqlConnection1)
                    command.Parameters.AddWithValue("@tax", "0")
                    command.Parameters.AddWithValue("@tax2", "0")
                    command.Parameters.AddWithValue("@Class", "TIP")
                    command.ExecuteNonQuery()

                    Exit Do
                End If
            Loop
            ' With no TIP class row, one is inserted. Only tax, tax2 and Class are given, and the
            ' other columns take the table defaults.
            If foundwhat = False Then
                Dim command = New SQLite.SQLiteCommand("INSERT INTO " + TableString + " (tax,tax2,Class) VALUES (@tax,@tax2,@Class)", SqlConnection1)
                command.Parameters.AddWithValue("@tax", "0")
                command.Parameters.AddWithValue("@tax2", "0")
                command.Parameters.AddWithValue("@Class", "TIP")
                command.ExecuteNonQuery()
            End If
            Reader1.Close()
            SqlConnection1.Close()

            Dim found As Boolean
            OpenSupplier()
            SqlConnection1 = New SQLiteConnection(SQLConnectionString)
            Command1 = New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            Reader1 = Command1.ExecuteReader()
            ' The scan only checks whether a supplier with id NONE exists. The first match ends
            ' it.
            Do While Reader1.Read()
                If Reader1("supplierid") = "NONE" Then
                    found = True

                    Dim command = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET supplierweb = @none, supplierservice = @none, Comments = @none WHERE supplierid = 'NONE' AND (supplierweb <> @none or supplierservice <> @none or Comments <> @none)", SqlConnection1)
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.ExecuteNonQuery()
                    Exit Do
                End If
            Loop
            ' If no NONE supplier was found, one is inserted with only supplierid set, so the
            ' default supplier can be referenced from here on.
            If found = False Then
                Dim command = New SQLite.SQLiteCommand("INSERT INTO " + TableString + " " _
                           & "(supplierid) VALUES (@supplierid)", SqlConnection1)
                command.Parameters.AddWithValue("@supplierid", "NONE")

                command.ExecuteNonQuery()
            End If
            Reader1.Close()
            SqlConnection1.Close()

            Dim Min As String

            ' The invoice line step works on the table chosen by OpenCross and uses one connection
            ' for all three statements below.
            OpenCross()
            SqlConnection1 = New SQLiteConnection(SQLConnectionString)
            Command1 = New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            ' MAX(lineid) gives the last line number of the invoice. The tip goes after it.
            Command1 = New SQLiteCommand("SELECT MAX(lineid) FROM " + TableString + " WHERE invoiceid=@invoiceid", SqlConnection1)
            Command1.Parameters.AddWithValue("@invoiceid", OriginalInvoiceID)
            Min = Command1.ExecuteScalar
            Command1 = New SQLiteCommand("SELECT customerid FROM " + TableString + " WHERE invoiceid=@invoiceid and lineid=@lineid", SqlConnection1)
            Command1.Parameters.AddWithValue("@invoiceid", OriginalInvoiceID)
            Command1.Parameters.AddWithValue("@lineid", 1)
            Dim customerid As String = Command1.ExecuteScalar

            ' The tip is written straight into the stored invoice, bypassing the entry text box
            ' that the other two methods use.
            Dim command2 As New SQLite.SQLiteCommand("INSERT INTO " + TableString + " " _
                     & "(invoiceid,lineid,itemid,qty,supply,price,tax,tax2,customerid) " _
                     & "VALUES (@invoiceid, @lineid, @itemid, @qty, @supply, @price, @tax, @tax2, @customerid)", SqlConnection1)
            command2.Parameters.AddWithValue("@invoiceid", OriginalInvoiceID)
            command2.Parameters.AddWithValue("@lineid", Min + 1)
            command2.Parameters.AddWithValue("@itemid", Tipid)
            command2.Parameters.AddWithValue("@qty", 1)
            ' Supply and price are both the tip amount, so the line carries no margin. Quantity 1
            ' makes the line total equal the tip.
            command2.Parameters.AddWithValue("@supply", Tipprice)
            command2.Parameters.AddWithValue("@price", Tipprice)
            ' Both tax values are zero, which matches the zero-rate TIP class set above.
            command2.Parameters.AddWithValue("@tax", Taxx)
            command2.Parameters.AddWithValue("@tax2", Taxx2)
            command2.Parameters.AddWithValue("@customerid", customerid)
            command2.ExecuteNonQuery()
            SqlConnection1.Close()
        End If
    End Sub
    ''' <summary>
    ''' Records the part of a card payment that was not approved as a negative-priced item on the
    ''' current sale. It prepares the same three records as the tip methods: an inventory item, a
    ''' zero-tax class and a NONE supplier. It then enters the item through the text box instead of
    ''' writing an invoice line.
    ''' </summary>
    Public Sub PartialApproval(ByRef PartialAmount As Single)
        ' A local Tip is declared here, so this method leaves the Tip value shared by the tip
        ' methods untouched.
        Dim Tip As Single
        If IsNumeric(PartialAmount) = True Then
            Tip = PartialAmount
        Else
            Tip = 0
        End If
        ' Unlike the tip methods, this test is non-zero, so a negative amount also goes through.
        ' For -3, the price below becomes "3".
        If Tip <> 0 Then
            Dim Tipid As String = "PARTIAL APPROVAL"
            Dim Tipdsc As String = "Partial Approval"
            ' CStr turns the amount into text and the unary minus turns it back into a negated
            ' number. So 12.5 gives "-12.5", and the item lowers the sale total by the shortfall.
            Dim Tipprice As String = -CStr(Tip)
            Dim Taxx As String = 0
            Dim Taxx2 As Single = 0
            Dim FoundTip As Boolean
            OpenInventory()
            Dim SqlConnection1 As New SQLiteConnection(SQLConnectionString)
            Dim Command1 As New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            Dim Reader1 As SQLiteDataReader
            Reader1 = Command1.ExecuteReader()
            Do While Reader1.Read()
                If Tipid = Reader1("itemid") Then
                    FoundTip = True
                    ' This UPDATE leaves class alone. An existing PARTIAL APPROVAL item keeps
                    ' whatever class it already has; only a new row gets class "Partial Approval".
                    Dim command As New SQLite.SQLiteCommand("UPDATE " + TableString + " SET itemdescription = @itemdescription, supplyprice = @supplyprice, markup = @markup WHERE itemid = @itemid", SqlConnection1)
                    command.Parameters.AddWithValue("@itemdescription", Tipdsc)
                    command.Parameters.AddWithValue("@supplyprice", Tipprice)
                    command.Parameters.AddWithValue("@markup", "0")
                    command.Parameters.AddWithValue("@itemid", UCase(Trim(Tipid)))
                    command.ExecuteNonQuery()
                    Exit Do
                End If
            Loop
            If FoundTip = False Then
                Dim command As New SQLite.SQLiteCommand("INSERT INTO " + TableString + " " _
                              & "(ItemID,itemdescription,supplyprice,markup,datesupplied,Class,dtq,comm) " _
                              & "VALUES (@ItemID,@itemdescription,@supplyprice,@markup,@datesupplied,@Class,@dtq,@comm)", SqlConnection1)
                command.Parameters.AddWithValue("@ItemID", UCase(Trim(Tipid)))
                command.Parameters.AddWithValue("@itemdescription", Tipdsc)
                command.Parameters.AddWithValue("@supplyprice", Tipprice)
                command.Parameters.AddWithValue("@markup", "0")
                command.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                ' The class name must match the string used in the markup step, or the zero-tax
                ' row below would not belong to this item.
                command.Parameters.AddWithValue("@Class", "Partial Approval")
                command.Parameters.AddWithValue("@dtq", 1)
                command.Parameters.AddWithValue("@comm", 100)
                command.ExecuteNonQuery()
            End If
            Reader1.Close()
            SqlConnection1.Close()

            ' Makes sure a "Partial Approval" tax class exists with both rates at zero, so the
            ' negative line is not taxed.
            OpenMarkup()
            SqlConnection1 = New SQLiteConnection(SQLConnectionString)
            Command1 = New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            Reader1 = Command1.ExecuteReader()
            Dim foundwhat As Boolean

            Do While Reader1.Read()
                If Reader1("Class") = "Partial Approval" Then
                    foundwhat = True

                    Dim command = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET tax = @tax, tax2=@tax2 WHERE Class = @Class", SqlConnection1)
                    command.Parameters.AddWithValue("@tax", "0")
                    command.Parameters.AddWithValue("@tax2", "0")
                    command.Parameters.AddWithValue("@Class", "Partial Approval")
                    command.ExecuteNonQuery()

                    Exit Do
                End If
            Loop
            If foundwhat = False Then
                Dim command As New SQLite.SQLiteCommand("INSERT INTO " + TableString + " (tax,tax2,Class) VALUES (@tax,@tax2,@Class)", SqlConnection1)
                command.Parameters.AddWithValue("@tax", "0")
                command.Parameters.AddWithValue("@tax2", "0")
                command.Parameters.AddWithValue("@Class", "Partial Approval")
                command.ExecuteNonQuery()
            End If
            Reader1.Close()
            SqlConnection1.Close()

            Dim found As Boolean

            ' The same NONE supplier check as the tip methods, so this method works even when it
            ' is the first to run on a fresh database.
            OpenSupplier()
            SqlConnection1 = New SQLiteConnection(SQLConnectionString)
            Command1 = New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            Reader1 = Command1.ExecuteReader()
            Do While Reader1.Read()
                If Reader1("supplierid") = "NONE" Then
                    found = True

                    Dim command = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET supplierweb = @none, supplierservice = @none, Comments = @none WHERE supplierid = 'NONE' AND (supplierweb <> @none or supplierservice <> @none or Comments <> @none)", SqlConnection1)
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.ExecuteNonQuery()
                    Exit Do
                End If
            Loop
            If found = False Then
                Dim command As New SQLite.SQLiteCommand("INSERT INTO " + TableString + " " _
                           & "(supplierid) VALUES (@supplierid)", SqlConnection1)
                command.Parameters.AddWithValue("@supplierid", "NONE")

                command.ExecuteNonQuery()
            End If
            Reader1.Close()
            SqlConnection1.Close()

            ' AutoComplete is switched off while the id is placed in the box, so the typed id goes
            ' in as written.
            AutoComplete = False
            Text1.Text = Tipid
            ' Sending Enter through Text1_KeyPress makes the item go through the normal item-entry
            ' path, the same as if a cashier had typed the id and pressed Enter.
            Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(Keys.Enter)))
            ' Afterwards AutoComplete is restored from AutoCompleteSetting, not from the value it
            ' had before the call.
            If AutoCompleteSetting = True Then AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Adds a tip to the sale being entered on the form, not to a stored invoice. It prepares the
    ''' TIP inventory item, the zero-tax TIP class and the NONE supplier the same way
    ''' AddTipInDataBaseAsItem does, then enters TIP through the text box.
    ''' </summary>
    Public Sub AddTipInInvoiceAsItem(ByRef TipAmount As Single)
        If IsNumeric(TipAmount) = True Then
            ' The amount goes into the same Tip value that AddTipInDataBaseAsItem sets.
            Tip = TipAmount
        Else
            Tip = 0
        End If
        If Tip > 0 Then
            Dim Tipid As String = "TIP"
            Dim Tipdsc As String = "TIP / Gratuity"
            ' Writing this amount to the TIP inventory row before the simulated Enter means the
            ' row already holds the current tip when the item is entered.
            Dim Tipprice As String = Tip
            Dim Taxx As String = 0
            Dim Taxx2 As Single = 0
            Dim FoundTip As Boolean
            OpenInventory()
            Dim SqlConnection1 As New SQLiteConnection(SQLConnectionString)
            Dim Command1 As New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            Dim Reader1 As SQLiteDataReader
            Reader1 = Command1.ExecuteReader()
            Do While Reader1.Read()
                If Tipid = Reader1("itemid") Then
                    FoundTip = True
                    ' The class is reset to TIP on every call, so the item stays linked to the
                    ' zero-tax class checked below.
                    Dim command As New SQLite.SQLiteCommand("UPDATE " + TableString + " SET itemdescription = @itemdescription, supplyprice = @supplyprice, markup = @markup, class = @class WHERE itemid = @itemid", SqlConnection1)
                    command.Parameters.AddWithValue("@itemdescription", Tipdsc)
                    command.Parameters.AddWithValue("@supplyprice", Tipprice)
                    command.Parameters.AddWithValue("@markup", "0")
                    command.Parameters.AddWithValue("@class", "TIP")
                    command.Parameters.AddWithValue("@itemid", UCase(Trim(Tipid)))
                    command.ExecuteNonQuery()
                    Exit Do
                End If
            Loop
            If FoundTip = False Then
                Dim command As New SQLite.SQLiteCommand("INSERT INTO " + TableString + " " _
                              & "(ItemID,itemdescription,supplyprice,markup,datesupplied,Class,dtq,comm) " _
                              & "VALUES (@ItemID,@itemdescription,@supplyprice,@markup,@datesupplied,@Class,@dtq,@comm)", SqlConnection1)
                command.Parameters.AddWithValue("@ItemID", UCase(Trim(Tipid)))
                command.Parameters.AddWithValue("@itemdescription", Tipdsc)
                command.Parameters.AddWithValue("@supplyprice", Tipprice)
                command.Parameters.AddWithValue("@markup", "0")
                command.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                command.Parameters.AddWithValue("@Class", "TIP")
                command.Parameters.AddWithValue("@dtq", 1)
                command.Parameters.AddWithValue("@comm", 100)
                command.ExecuteNonQuery()
            End If
            Reader1.Close()
            SqlConnection1.Close()

            OpenMarkup()
            SqlConnection1 = New SQLiteConnection(SQLConnectionString)
            Command1 = New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            Reader1 = Command1.ExecuteReader()
            Dim foundwhat As Boolean

            Do While Reader1.Read()
                If Reader1("Class") = "TIP" Then
                    foundwhat = True

                    ' Every markup row of class TIP is set to zero tax, not just the first one
                    ' found.
                    Dim command = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET tax = @tax, tax2=@tax2 WHERE Class = @Class", SqlConnection1)
                    command.Parameters.AddWithValue("@tax", "0")
                    command.Parameters.AddWithValue("@tax2", "0")
                    command.Parameters.AddWithValue("@Class", "TIP")
                    command.ExecuteNonQuery()

                    Exit Do
                End If
            Loop
            If foundwhat = False Then
                Dim command As New SQLite.SQLiteCommand("INSERT INTO " + TableString + " (tax,tax2,Class) VALUES (@tax,@tax2,@Class)", SqlConnection1)
                command.Parameters.AddWithValue("@tax", "0")
                command.Parameters.AddWithValue("@tax2", "0")
                command.Parameters.AddWithValue("@Class", "TIP")
                command.ExecuteNonQuery()
            End If
            Reader1.Close()
            SqlConnection1.Close()

            Dim found As Boolean
            OpenSupplier()
            SqlConnection1 = New SQLiteConnection(SQLConnectionString)
            Command1 = New SQLiteCommand(SqlCommandString, SqlConnection1)
            SqlConnection1.Open()
            Reader1 = Command1.ExecuteReader()
            Do While Reader1.Read()
                If Reader1("supplierid") = "NONE" Then
                    found = True

                    ' Reached only when a NONE supplier exists. Otherwise the insert below creates
                    ' one.
                    Dim command = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET supplierweb = @none, supplierservice = @none, Comments = @none WHERE supplierid = 'NONE' AND (supplierweb <> @none or supplierservice <> @none or Comments <> @none)", SqlConnection1)
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.Parameters.AddWithValue("@none", "none")
                    command.ExecuteNonQuery()
                    Exit Do
                End If
            Loop
            If found = False Then
                Dim command As New SQLite.SQLiteCommand("INSERT INTO " + TableString + " " _
                           & "(supplierid) VALUES (@supplierid)", SqlConnection1)
                command.Parameters.AddWithValue("@supplierid", "NONE")

                command.ExecuteNonQuery()
            End If
            Reader1.Close()
            SqlConnection1.Close()

            AutoComplete = False
            Text1.Text = Tipid
            ' The same simulated Enter as in PartialApproval. AutoComplete is handled the same way
            ' around it.
            Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(Keys.Enter)))
            If AutoCompleteSetting = True Then AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Upgrades the database at dbpath to schema version 2.338. It recreates the accountingtemp
    ''' table and then stamps the new version in Setup.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2338()
        ' The connection opens the file at dbpath with its password, not the database chosen by
        ' the Open routines.
        Dim SqlConnection1 As New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
        ' Dropping the table discards any rows already in accountingtemp. The table is rebuilt
        ' empty.
        Dim command As New SQLite.SQLiteCommand("DROP TABLE accountingtemp", SqlConnection1)
        ' TempPrimaryKey is an INTEGER PRIMARY KEY, so SQLite fills it itself on insert. The other
        ' columns default to 'none', '0', zero or the current timestamp when left out.
        Dim command1 As New SQLite.SQLiteCommand("CREATE TABLE accountingtemp (checkID text NULL DEFAULT 'none', " _
                               & "date datetime NULL DEFAULT CURRENT_TIMESTAMP, " _
                               & "payee text NULL DEFAULT 'none', " _
                               & "cleared text NULL DEFAULT 'none', " _
                               & "withdrawal real NULL DEFAULT '0', " _
                               & "deposit real NULL DEFAULT '0', " _
                               & "category text NULL DEFAULT 'none', " _
                               & "description text NULL DEFAULT 'none', " _
                               & "balance real NULL DEFAULT '0', " _
                               & "IdentityColumn integer NOT NULL DEFAULT 0, " _
                               & "TempPrimaryKey INTEGER PRIMARY KEY)", SqlConnection1)

        ' There is no WHERE clause, so every Setup row gets dbver 2.338.
        Dim command2 As New SQLite.SQLiteCommand("UPDATE Setup SET dbver = @dbver", SqlConnection1)
        command2.Parameters.AddWithValue("@dbver", "2.338")
        SqlConnection1.Open()
        ' Each statement has its own Try with an empty Catch. A failed DROP, for example on a
        ' database without the table, does not stop the CREATE or the version stamp. Any failure
        ' passes without a message.
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            command1.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        SqlConnection1.Close()
    End Sub
    ''' <summary>
    ''' Runs the same 2.338 upgrade against RM.db3 in the application's startup folder instead of
    ''' the file at dbpath.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2338Local()
        ' The path is built from Application.StartupPath, so the result depends only on where the
        ' program is installed.
        Dim SqlConnection1 As New SQLiteConnection("Data Source=" & System.Windows.Forms.Application.StartupPath + "\RM.db3;Password=rm321")
        Dim command As New SQLite.SQLiteCommand("DROP TABLE accountingtemp", SqlConnection1)
        Dim command1 As New SQLite.SQLiteCommand("CREATE TABLE accountingtemp (checkID text NULL DEFAULT 'none', " _
                               & "date datetime NULL DEFAULT CURRENT_TIMESTAMP, " _
                               & "payee text NULL DEFAULT 'none', " _
                               & "cleared text NULL DEFAULT 'none', " _
                               & "withdrawal real NULL DEFAULT '0', " _
                               & "deposit real NULL DEFAULT '0', " _
                               & "category text NULL DEFAULT 'none', " _
                               & "description text NULL DEFAULT 'none', " _
                               & "balance real NULL DEFAULT '0', " _
                               & "IdentityColumn integer NOT NULL DEFAULT 0, " _
                               & "TempPrimaryKey INTEGER PRIMARY KEY)", SqlConnection1)

        Dim command2 As New SQLite.SQLiteCommand("UPDATE Setup SET dbver = @dbver", SqlConnection1)
        command2.Parameters.AddWithValue("@dbver", "2.338")
        SqlConnection1.Open()
        ' Errors are swallowed step by step, just as in the upgrade of the dbpath file, so a
        ' missing table does not block the remaining statements.
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            command1.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        SqlConnection1.Close()
    End Sub
    ''' <summary>
    ''' Locks the setup record of the database chosen by OpenSetup by setting its pass to BLOCKED.
    ''' If the database is in a different folder from the program, it also locks the copy chosen by
    ''' OpenSetupNT. It then shows a message and ends the application.
    ''' </summary>
    Private Sub BlockDatabase()
        OpenSetup()
        'set the password to BLOCKED
        Dim SqlConnection1 As New SQLiteConnection(SQLConnectionString)
        ' There is no WHERE clause, so every Setup row gets the BLOCKED value.
        Dim command As New SQLite.SQLiteCommand("UPDATE Setup SET pass = @pass", SqlConnection1)
        command.Parameters.AddWithValue("@pass", "BLOCKED")
        SqlConnection1.Open()
        command.ExecuteNonQuery()
        SqlConnection1.Close()

        ' Removing the last 7 characters strips the "\RM.db3" file name from dbpath. The compare
        ' is trimmed and case-insensitive. For dbpath C:\App\RM.db3 and startup path C:\App the
        ' two match, and only the one database is locked.
        If Trim(UCase(Application.StartupPath)) <> Trim(UCase(Strings.Left(dbpath, Len(dbpath) - 7))) Then
            ' If the database is not in the program's own folder, the database chosen by
            ' OpenSetupNT is locked the same way before the warning is shown.
            OpenSetupNT()

            SqlConnection1 = New SQLiteConnection(SQLConnectionString)
            command = New SQLite.SQLiteCommand("UPDATE Setup SET pass = @pass", SqlConnection1)
            command.Parameters.AddWithValue("@pass", "BLOCKED")
            SqlConnection1.Open()
            command.ExecuteNonQuery()
            SqlConnection1.Close()

            ' This message speaks of the database across the network, matching the branch where
            ' two databases were locked.
            MsgBox("This computer was identified by our system as a computer, which is" + vbCrLf + "using an unlicensed copy of our software. In order to protect the data" + vbCrLf + "of the owner of this software, the entire database in this network will be" + vbCrLf + "locked. Please contact our support department for further help and" + vbCrLf + "resolution to this issue.", MsgBoxStyle.Critical, "Unresolved licensing issue!")
        Else
            ' After either message, End stops the application at once, so nothing runs after this
            ' Sub.
            MsgBox("This computer was identified by our system as a computer, which is" + vbCrLf + "using an unlicensed copy of our software. In order to protect the data" + vbCrLf + "of the owner of this software, the database on this system will be" + vbCrLf + "locked. Please contact our support department for further help and" + vbCrLf + "resolution to this issue.", MsgBoxStyle.Critical, "Unresolved licensing issue!")
        End If
        End
    End Sub
 End Class
