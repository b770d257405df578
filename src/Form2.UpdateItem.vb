Imports System.IO
Imports Word = Microsoft.Office.Interop.Word
Imports System.Runtime.InteropServices

Imports System.Data.SqlClient
Imports System.DBNull
Imports SIM.Expression
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.Data.SQLite
Imports Newtonsoft.Json
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Partial Friend Class Form2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the edited inventory item only after the user confirms. It then checks each required
    ''' field in screen order and stops at the first one that fails. After that it writes, in this
    ''' order, the item row, the class tax and printer row, the supplier row, the recipe rows and
    ''' the modifier menu rows, and finally puts the form back into add mode.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' The button moves down one pixel and back, with Module1.Pause in between, so it looks
        ' pressed before any dialog opens.
        Button19.Top = Button19.Top + 1
        Module1.Pause(0.04)
        Button19.Top = Button19.Top - 1

        Dim ValidDate As Boolean

        Dim Decision As String

        ' ClassRowFound and SupplierRowFound end up true when the UPDATE for the class or supplier
        ' matched at least one row, and stay false when it matched none. A false value is what
        ' decides that an INSERT of a new row is needed.
        Dim ClassRowFound As Boolean = False
        Dim SupplierRowFound As Boolean = False
        Dim EventChanged As Boolean = False

        Dim ID As Short
        Dim TaxRows As Integer
        Dim SupplierRows As Integer

        ' These four values fill the dtq, stock, lsa and lsan columns. They are set together below
        ' from the first check image, so the zero-stock case and the running-stock case never mix.
        Dim Dtq As Boolean
        Dim Stock As Double
        Dim Lsa As Boolean
        Dim Lsan As Single
        Dim itemdescriptiontruncated As String
        Dim Comm As Single

        Decision = "Are you sure you want to update this data in the database?"

        ' msgboxYN returns a string, and only "vbYes" continues. Any other answer leaves the
        ' handler without validating or saving anything.
        If Module1.msgboxYN(Decision, "Yes", "No", False) = "vbYes" Then

            'Input Validations
            If Microsoft.VisualBasic.Trim(Text2.Text) = "" Then
                MsgBox("Please enter an item description", MsgBoxStyle.Information, "Information")
                Text2.Focus()
                Exit Sub

            End If


            ' Numeric fields that fail their check are cleared before they get focus, so the user
            ' retypes from empty. Text fields that are only checked for blank keep their text.
            If IsNumeric(Text3.Text) = False Then

                MsgBox("Please enter a supply price", MsgBoxStyle.Information, "Information")
                Text3.Text = ""

                Text3.Focus()

                Exit Sub

            End If


            '`Validate the date supplied 
            ValidDate = IsDate(Text4.Text)

            'check if ds is a date
            If Not ValidDate Then
                MsgBox("Please enter a valid date", MsgBoxStyle.Information, "Information")
                Text4.Text = ""

                Text4.Focus()

                Exit Sub
            End If

            ' The commission may be left blank, which is saved as 0 further down. This message
            ' only appears when something was typed and it is not numeric.
            If (Not IsNumeric(Text8.Text)) And Len(Microsoft.VisualBasic.Trim(Text8.Text)) Then

                MsgBox("Please enter the commission as a (%)from the products price, or just enter ""0"" for no commission on this item", MsgBoxStyle.Information, "Information")


                Text8.Focus()

                Exit Sub

            End If


            If IsNumeric(Text11.Text) = False Then

                MsgBox("Please enter the new quantity added to the inventory", MsgBoxStyle.Information, "Information")
                Text11.Text = ""

                Text11.Focus()

                Exit Sub

            End If


            If Microsoft.VisualBasic.Trim(Text12.Text) = "" Then
                ' The invoice path cannot be blank, so the prompt tells the user to type the
                ' literal word none when there is no invoice.
                MsgBox("Please enter the invoice path or just type in ""none""", MsgBoxStyle.Information, "Information")

                Text12.Focus()

                Exit Sub
            End If


            If IsNumeric(Text14.Text) = False Then


                MsgBox("Please enter the desired markup percentage for this class of products", MsgBoxStyle.Information, "Information")
                Text14.Text = ""

                Text14.Focus()

                Exit Sub

            End If


            If IsNumeric(Text15.Text) = False Then

                MsgBox("Please enter the desired tax percentage for this class of products", MsgBoxStyle.Information, "Information")
                Text15.Text = ""

                Text15.Focus()

                Exit Sub

            End If

            ' The secondary tax is only checked while Text5 is shown. The class save below still
            ' writes whatever Text5 holds, even when Text5 is hidden.
            If IsNumeric(Text5.Text) = False And Text5.Visible = True Then

                MsgBox("Please enter the desired secondary tax percentage for this class of products", MsgBoxStyle.Information, "Information")
                Text5.Text = ""

                Text5.Focus()

                Exit Sub

            End If

            ' The supplier web link and the supplier comment accept the word none, but the
            ' supplier phone must be actual text. All three are written to the supplier row later.
            If Microsoft.VisualBasic.Trim(Text16.Text) = "" Then
                MsgBox("Please enter supplier's web link or just type in ""none""", MsgBoxStyle.Information, "Information")

                Text16.Focus()

                Exit Sub

            End If

            If Microsoft.VisualBasic.Trim(Text17.Text) = "" Then
                MsgBox("Please enter supplier's phone", MsgBoxStyle.Information, "Information")

                Text17.Focus()

                Exit Sub
            End If

            If Microsoft.VisualBasic.Trim(Text18.Text) = "" Then
                MsgBox("Please enter a comment regarding this supplier or just type in ""none""", MsgBoxStyle.Information, "Information")

                Text18.Focus()

                Exit Sub
            End If

            If IsNumeric(Text20.Text) = False Then

                MsgBox("Please enter the number of items in stock of this kind that should be alarmig for low stock", MsgBoxStyle.Information, "Information")
                Text20.Text = ""

                Text20.Focus()

                Exit Sub

            End If


            ' An item in the MODIFIER class needs at least one menu in List1, because the modifier
            ' block at the end rebuilds its menu rows only from that list. Focus goes to Combo3,
            ' where menus are picked.
            If UCase(Microsoft.VisualBasic.Trim(Combo1.Text)) = "MODIFIER" And List1.Items.Count = 0 Then
                MsgBox("Please enter the menu(s) in which you would like this modifier to be visible.", MsgBoxStyle.Information, "Information")

                Combo3.Focus()

                Exit Sub

            End If

            'check if there is supply price change, thus need avg stock price for the existing item, but only on restocking old item
            'get avg stock price
            Module1.OpenInventory()
            ' The SELECT names the Inventory table directly, while the UPDATE below uses
            ' TableString on this same open connection. Each later block reads TableString and
            ' SQLConnectionString only after its own Module1.Open call.
            Dim SQLconnect2 As New SQLiteConnection(SQLConnectionString)
            Dim comminv = New SQLiteCommand("SELECT * FROM Inventory WHERE upper(itemid) = @itemid", SQLconnect2)
            ' Item ids are trimmed and upper-cased in the same way here, in the UPDATE and in the
            ' recipe and modifier keys. All of these lookups depend on that shared form of the id.
            comminv.Parameters.AddWithValue("@itemid", Microsoft.VisualBasic.Trim(UCase(Text1.Text)))
            Dim rdinv As SQLiteDataReader
            Try
            SQLconnect2.Open()
            rdinv = comminv.ExecuteReader()

            Dim dtinv As DataTable = New DataTable(Module1.TableString)
            dtinv.Load(rdinv)

            ' Binding the table makes Current the first row returned for this id. The stock and
            ' supply price read below are the values stored before this update, not what is on
            ' screen.
            BindingSource1.DataSource = dtinv

            Dim current As DataRowView = DirectCast(BindingSource1.Current, DataRowView)
            Dim AverageSupplyPrice As Single

            If IsNumeric(Text11.Text) Then
                ' The average price is offered only when three things hold: the item still has
                ' stock, the typed supply price differs from the stored one (compared as Single),
                ' and a positive quantity is being added. A first restock from zero stock keeps
                ' the typed price as it is.
                If CSng(current.Row("stock")) > 0 And CSng(current.Row("supplyprice")) <> CSng(Text3.Text) And CSng(Text11.Text) > 0 Then
                    'we are restocking old items and adding new stock form a different supplier with different supply price
                    'we need to calculate avg stock price

                    AverageSupplyPrice = (CDbl(Text11.Text) * CDbl(Text3.Text) + CDbl(current.Row("stock")) * CDbl(current.Row("supplyprice"))) / (CDbl(current.Row("stock")) + CDbl(Text11.Text))
                    'when updating there is no option to chose if to charge this avg stock supply price to item or not
                    'so we will always charge the avg stock price for the item
                    'msg will be displayed only to inform the user that he will have more than one price on this item if he chooses to 
                    'mark this item without changing it's price - happens only when adding new stock to exiting resulting to new mixed stock with different avg price then the excisting stock
                    Dim msqasking As String
                    ' For example, with 10 in stock at 2.00 and 30 new units at 3.00, AverageSupplyPrice
                    ' is (30*3 + 10*2) / (10 + 30) = 110 / 40 = 2.75. The message shows 10, 2.00, 30, 3.00
                    ' and 2.75.
                    msqasking = "You still have " & current.Row("stock") & " qty. in stock of this item at the supply price of " & current.Row("supplyprice") & ", yet your new stock of " & CDbl(Text11.Text) & " qty. has a " & "different supply price, which is " & CDbl(Text3.Text) & ". It is highly recommended that the new MIXED stock is actually labeled with the new Average Supply" & " Price of " & AverageSupplyPrice & ", which would be the exact average supply price for this new MIXED stock, so that all of the profit reports actually reflect your profit exactly" & " and remain accurate."
                    Dim msgTitleasking As String = "Supply Price change on existing while adding new stock"
                    ' OK replaces the typed supply price with the weighted average and recomputes
                    ' the markup. Cancel saves the typed new price and markup unchanged.
                    If MsgBox(msqasking, vbOKCancel, msgTitleasking) = vbOK Then
                        Text3.Text = AverageSupplyPrice
                        'change markup too because supply price changed where is no much we can do to
                        'change the price because we dont know a new price for the item we got more from different supplier for cheaper then what we first got for this item
                        'so we have to keep the current exact price of this item, thus we have to change the markup to the new % total markuo differance of this item
                        Text14.Text = ((Text19.Text - AverageSupplyPrice) * (100) / AverageSupplyPrice)
                    End If


                End If
            End If


            ' The check images use Visible as their checked state. When the first one is on, stock
            ' is stored as 0 and the low-stock alarm is turned off with a threshold of 0, whatever
            ' was typed in Text20.
            If ImgChk1.Visible = True Then
                Dtq = True
                Stock = 0
                Lsa = False
                Lsan = 0

            Else
                Dtq = False
                ' The new stock is the stored stock plus the quantity typed now. For example, a
                ' stored 10 plus 30 typed gives 40, and the UPDATE then writes that total.
                Stock = current.Row("stock") + Text11.Text
                Lsa = ImgChk2.Visible
                Lsan = CSng(Text20.Text)
            End If


            'SAVE Inventory here

            If Len(Microsoft.VisualBasic.Trim(Text2.Text)) > 50 Then

                ' The description is cut to its first 50 characters after trimming. The parameter
                ' below trims and cuts it again, which leaves the value unchanged.
                itemdescriptiontruncated = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Trim(Text2.Text), 50)
            Else
                itemdescriptiontruncated = Microsoft.VisualBasic.Trim(Text2.Text)
            End If

            ' A blank commission is stored as 0. Anything else was already confirmed numeric above
            ' and is converted into the Single Comm.
            If Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Trim(Text8.Text)) > 0 Then
                Comm = Text8.Text
            Else
                Comm = "0"
            End If

            'if the tax for this class has changed we want to know because we re going to update all the items taxes in this class and not only the one that is being updated
            If Combo1.Items.Contains(Microsoft.VisualBasic.Trim(UCase(Combo1.Text))) Then
                ' Tax1EditCheck holds the class's earlier primary tax as text. An empty value
                ' skips the warning. The comparison is on the text itself, so 7 and 7.0 count as a
                ' change.
                If Not Tax1EditCheck = "" Then
                    If Not Text15.Text = Tax1EditCheck Then
                        ' The dialog only informs the user. Its result is not read, so the save
                        ' always goes on and the new rate is applied to the whole class below.
                        With GeneralWindow
                            .Label1.AutoSize = False
                            .Size = New Size(630, 165)
                            .Label1.Size = New Size(620, 155)
                            .Button7.Location = New Point(515, 95)
                            .Label1.Location = New Point(10, 10)
                            .Label15.Visible = True
                            .Label15.Location = New Point(470, 140)
                            ' Label16 supplies the on-screen name of the primary tax. Because of
                            ' that, the message uses whatever label the form shows for this tax.
                            .Label1.Text = "The " & Label16.Text & " for the Class " & Microsoft.VisualBasic.Trim(UCase(Combo1.Text)) & ", used to be " & Tax1EditCheck & "%." & " Changing the " & Label16.Text & " for this item, to " & Text15.Text & "%" & " will also change this Tax for the entire Class " & Microsoft.VisualBasic.Trim(UCase(Combo1.Text)) & ", for all of the items in this Class." & vbCrLf & "    " & vbCrLf & "The Taxes are 'tied' to the Classes, each Class shall have its own " & Label16.Text & " value that will remain the same for all of the items in that Class." & vbCrLf & "    " & vbCrLf & "Our suggestion is that items that get taxed differently, are not in the same class." & vbCrLf & "    " & vbCrLf & "Why do we set the tax based on a Class and not on item-by-item separately?" & vbCrLf & "    -  Imagine you have 40 thousand items in your store and your state says we are changing the tax from 7% to 7.25%, do you really want to change it 40 thousand times because your software does tax settings on item-by-item basis ?" & vbCrLf & "    " & vbCrLf & "Also if you had items in the same class having different taxes, that wouldn't make much sense..." & vbCrLf & "    - Example class 'bread', if bread is tax-free or 0% tax in your state then there is no reason one type of bread let's say 'white bread' to be 0% tax or tax-free and let's say 'rye bread' or 'wheat bread' to be different tax. Example class 'food', if food is taxed" & " 6% in your state then there is no reason one item to have 6% tax in this class and another to have a different tax. Example class 'alcohol', if alcohol is taxed 11% in your state then there is no reason 'white wine' to have 11% tax in this class and then 'red wine' to be different tax. " & " So it doesn't make sense that the items belonging to the same class to have different taxes, so you organize the items in classes by the tax, by the way that it makes sense to you, so then when one day you need to change that class tax, it is just a one step thing," & " so all your inventory makes much more sense and is easier to manage." & vbCrLf & "    " & vbCrLf & "If you have items in this Class that you wish to have different tax rates for, you need to place those items in different classes..." & vbCrLf & "    - Not to worry, you do not have to re-enter your entire inventory from scratch to change this or to make it right, " & " you can always go into inventory pull up an item and change/edit it's class to the proper class that you think it should belong to and set the right tax for it."
                            .LinkLabel1.Visible = False
                            ' Both tax warnings set the same fixed Label2 text before centring and
                            ' showing GeneralWindow.
                            .Label2.Text = "630,520,620,505,515,475"
                            CenterForm(GeneralWindow)
                            .ShowDialog()
                        End With
                    End If
                End If

                ' This is the same warning as above for the secondary tax. It compares Text5 with
                ' Tax2EditCheck and uses Label7 for the tax name. When both rates changed, the two
                ' dialogs appear one after the other.
                If Not Tax2EditCheck = "" Then
                    If Not Text5.Text = Tax2EditCheck Then
                        With GeneralWindow
                            .Label1.AutoSize = False
                            .Size = New Size(630, 165)
                            .Label1.Size = New Size(620, 155)
                            .Button7.Location = New Point(515, 95)
                            .Label1.Location = New Point(10, 10)
                            .Label15.Visible = True
                            .Label15.Location = New Point(470, 140)
                            .Label1.Text = "The " & Label7.Text & " for the Class " & Microsoft.VisualBasic.Trim(UCase(Combo1.Text)) & ", used to be " & Tax2EditCheck & "%." & " Changing the " & Label7.Text & " for this item, to " & Text5.Text & "%" & " will also change this Tax for the entire Class " & Microsoft.VisualBasic.Trim(UCase(Combo1.Text)) & ", for all of the items in this Class." & vbCrLf & "    " & vbCrLf & "The Taxes are 'tied' to the Classes, each Class shall have its own " & Label7.Text & " value that will remain the same for all of the items in that Class." & vbCrLf & "    " & vbCrLf & "Our suggestion is that items that get taxed differently, are not in the same class." & vbCrLf & "    " & vbCrLf & "Why do we set the tax based on a Class and not on item-by-item separately?" & vbCrLf & "    -  Imagine you have 40 thousand items in your store and your state says we are changing the tax from 7% to 7.25%, do you really want to change it 40 thousand times because your software does tax settings on item-by-item basis ?" & vbCrLf & "    " & vbCrLf & "Also if you had items in the same class having different taxes, that wouldn't make much sense..." & vbCrLf & "    - Example class 'bread', if bread is tax-free or 0% tax in your state then there is no reason one type of bread let's say 'white bread' to be 0% tax or tax-free and let's say 'rye bread' or 'wheat bread' to be different tax. Example class 'food', if food is taxed" & " 6% in your state then there is no reason one item to have 6% tax in this class and another to have a different tax. Example class 'alcohol', if alcohol is taxed 11% in your state then there is no reason 'white wine' to have 11% tax in this class and then 'red wine' to be different tax. " & " So it doesn't make sense that the items belonging to the same class to have different taxes, so you organize the items in classes by the tax, by the way that it makes sense to you, so then when one day you need to change that class tax, it is just a one step thing," & " so all your inventory makes much more sense and is easier to manage." & vbCrLf & "    " & vbCrLf & "If you have items in this Class that you wish to have different tax rates for, you need to place those items in different classes..." & vbCrLf & "    - Not to worry, you do not have to re-enter your entire inventory from scratch to change this or to make it right, " & " you can always go into inventory pull up an item and change/edit it's class to the proper class that you think it should belong to and set the right tax for it."
                            .LinkLabel1.Visible = False
                            .Label2.Text = "630,520,620,505,515,475"
                            CenterForm(GeneralWindow)
                            .ShowDialog()
                        End With
                    End If
                End If
            End If

            'the ID exists already in this table, update the existing record
            Dim sqlComm As SQLiteCommand
            ' Every editable column of the item is rewritten, and the row is found by its
            ' upper-cased id. If no row matches, nothing is saved for the item and no error is
            ' raised.
            sqlComm = New SQLiteCommand("UPDATE " & TableString & " SET itemdescription = @itemdescription," & _
                                                                        " supplyprice = @supplyprice," & _
                                                                        " datesupplied = @datesupplied," & _
                                                                        " Class = @Class," & _
                                                                        " dtq = @dtq," & _
                                                                        " stock = @stock," & _
                                                                        " lsa = @lsa," & _
                                                                        " lsan = @lsan," & _
                                                                        " invoicepath = @invoicepath," & _
                                                                        " supplierid = @supplierid," & _
                                                                        " comm = @comm," & _
                                                                        " weighed = @weighed ," & _
                                                                        "markup = @markup" & _
                                                                        " WHERE upper(itemid) = @itemid", SQLconnect2)

            sqlComm.Parameters.AddWithValue("@itemdescription", Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Trim(itemdescriptiontruncated), 50))
            sqlComm.Parameters.AddWithValue("@supplyprice", Text3.Text)
            ' The date already passed IsDate above, so CDate converts it here without failing.
            sqlComm.Parameters.AddWithValue("@datesupplied", CDate(Text4.Text))
            sqlComm.Parameters.AddWithValue("@Class", Microsoft.VisualBasic.Trim(UCase(Combo1.Text)))
            sqlComm.Parameters.AddWithValue("@dtq", Dtq)
            sqlComm.Parameters.AddWithValue("@stock", Stock)
            sqlComm.Parameters.AddWithValue("@lsa", Lsa)
            sqlComm.Parameters.AddWithValue("@lsan", Lsan)
            sqlComm.Parameters.AddWithValue("@invoicepath", Text12.Text)
            sqlComm.Parameters.AddWithValue("@supplierid", Microsoft.VisualBasic.Trim(UCase(Combo2.Text)))
            sqlComm.Parameters.AddWithValue("@comm", Comm)
            ' Weighed, like the other flags, comes from whether its check image is currently
            ' visible.
            sqlComm.Parameters.AddWithValue("@weighed", ImgChk4.Visible)
            sqlComm.Parameters.AddWithValue("@markup", Text14.Text)
            sqlComm.Parameters.AddWithValue("@itemid", Microsoft.VisualBasic.Trim(UCase(Text1.Text)))

            ' The number of rows affected is not checked. The later blocks run whether or not the
            ' item row was found.
            sqlComm.ExecuteNonQuery()

            rdinv.Close()
            SQLconnect2.Close()


            'blog the Tax
            'it is ok if the tax is not changed, we will just rewrite an identical tax entry...
            '*************************************************************************************************
            Module1.OpenMarkup()

            ' A new connection is opened because the Inventory one was closed, and
            ' Module1.OpenMarkup has just been called.
            SQLconnect2 = New SQLiteConnection(SQLConnectionString)
            SQLconnect2.Open()

            Dim sqlCommT As SQLiteCommand
            ' The tax and printer settings live on the class row, not on the item. Updating that
            ' row changes them for every item in the class. upper(Class) against the upper-cased
            ' parameter makes the match ignore case.
            sqlCommT = New SQLiteCommand("UPDATE " & TableString & " SET tax = @tax," & _
                                                                     " tax2 = @tax2," & _
                                                                     " KitchenPrinter = @KitchenPrinter," & _
                                                                     " BarPrinter = @BarPrinter," & _
                                                                     " ReceiptPrinter = @ReceiptPrinter" & _
                                                                     " WHERE upper(Class) = @Class", SQLconnect2)

            sqlCommT.Parameters.AddWithValue("@tax", Text15.Text)
            sqlCommT.Parameters.AddWithValue("@tax2", Text5.Text)
            sqlCommT.Parameters.AddWithValue("@Class", Microsoft.VisualBasic.Trim(UCase(Combo1.Text)))
            sqlCommT.Parameters.AddWithValue("@KitchenPrinter", ImgChk5.Visible)
            sqlCommT.Parameters.AddWithValue("@BarPrinter", ImgChk6.Visible)
            ' The receipt printer flag is always written as true, both when updating and when
            ' inserting the class row.
            sqlCommT.Parameters.AddWithValue("@ReceiptPrinter", True)

            TaxRows = sqlCommT.ExecuteNonQuery()

            ' ClassRowFound is true when a class row already existed, even when the rates were
            ' rewritten with identical values.
            If TaxRows > 0 Then
                ClassRowFound = True
            End If

            If Not ClassRowFound Then
                'If no record is update then it must be a new record
                Dim sqlCommTax As New SQLiteCommand("INSERT INTO " & TableString & " (Class,tax,tax2,KitchenPrinter,BarPrinter,ReceiptPrinter) VALUES (@Class,@tax,@tax2,@KitchenPrinter,@BarPrinter,@ReceiptPrinter)", SQLconnect2)
                sqlCommTax.Parameters.AddWithValue("@Class", Microsoft.VisualBasic.Trim(UCase(Combo1.Text)))
                sqlCommTax.Parameters.AddWithValue("@tax", Text15.Text)
                sqlCommTax.Parameters.AddWithValue("@tax2", Text5.Text)
                sqlCommTax.Parameters.AddWithValue("@KitchenPrinter", ImgChk5.Visible)
                sqlCommTax.Parameters.AddWithValue("@BarPrinter", ImgChk6.Visible)
                sqlCommTax.Parameters.AddWithValue("@ReceiptPrinter", True)

                sqlCommTax.ExecuteNonQuery()
            End If

            SQLconnect2.Close()

            '*************************************************************************************************
            'blog the suppliers 
            '*************************************************************************************************
            Module1.OpenSupplier()

            SQLconnect2 = New SQLiteConnection(SQLConnectionString)
            SQLconnect2.Open()

            Dim sqlCommSUP As SQLiteCommand
            ' The supplier row is keyed by the upper-cased supplier id. Its web link, phone and
            ' comment are overwritten with the form's values every time the item is saved.
            sqlCommSUP = New SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb," & _
                                                                          " supplierservice = @supplierservice," & _
                                                                          " Comments = @Comments" & _
                                                                          " WHERE upper(supplierid) = @supplierid", SQLconnect2)

            sqlCommSUP.Parameters.AddWithValue("@supplierweb", Text16.Text)
            sqlCommSUP.Parameters.AddWithValue("@supplierservice", Text17.Text)
            sqlCommSUP.Parameters.AddWithValue("@Comments", Microsoft.VisualBasic.Trim(Text18.Text))
            sqlCommSUP.Parameters.AddWithValue("@supplierid", Microsoft.VisualBasic.Trim(UCase(Combo2.Text)))
            sqlCommSUP.Parameters.AddWithValue("@supplierweb", Text16.Text)
            sqlCommSUP.Parameters.AddWithValue("@supplierservice", Text17.Text)
            sqlCommSUP.Parameters.AddWithValue("@Comments", Microsoft.VisualBasic.Trim(Text18.Text))

            SupplierRows = sqlCommSUP.ExecuteNonQuery()

            If SupplierRows > 0 Then
                SupplierRowFound = True
                EventChanged = True
            End If

            ' When no supplier row matched, a new one is created with the same four values. This
            ' way every supplier named on an item ends up with a row.
            If Not SupplierRowFound Then
                'If no record is update then it must be a new record
                Dim sqlCommSUP2 As New SQLiteCommand("INSERT INTO " & TableString & " (supplierweb,supplierservice,Comments,supplierid) VALUES (@supplierweb,@supplierservice,@Comments,@supplierid)", SQLconnect2)

                sqlCommSUP2.Parameters.AddWithValue("@supplierweb", Text16.Text)
                sqlCommSUP2.Parameters.AddWithValue("@supplierservice", Text17.Text)
                sqlCommSUP2.Parameters.AddWithValue("@Comments", Microsoft.VisualBasic.Trim(Text18.Text))
                sqlCommSUP2.Parameters.AddWithValue("@supplierid", Microsoft.VisualBasic.Trim(UCase(Combo2.Text)))

                sqlCommSUP2.ExecuteNonQuery()
            End If

            SQLconnect2.Close()
            '*************************************************************************************************
            'blog the Recipe
            '*************************************************************************************************
            Module1.OpenRecipeDeductions()

            Dim commrec As SQLiteCommand
            Dim commrecorc As SQLiteCommand

            SQLconnect2 = New SQLiteConnection(Module1.SQLConnectionString)
            commrec = New SQLiteCommand(Module1.SqlCommandString, SQLconnect2)

            SQLconnect2.Open()

            ' The recipe is replaced, not merged. All ingredient rows for this item are deleted
            ' first and then rebuilt from the lists, so an empty List2 leaves the item with no
            ' recipe.
            commrecorc = New SQLiteCommand("DELETE FROM " & TableString & " WHERE MainItem = @MainItem", SQLconnect2)

            commrecorc.Parameters.AddWithValue("@MainItem", UCase(Microsoft.VisualBasic.Trim(Text1.Text)))

            commrecorc.ExecuteNonQuery()

            Dim commrec2 As SQLiteCommand

            ' List2 and List3 are paired by index, ingredient with quantity. List3 therefore needs
            ' at least as many entries as List2. The quantity is stored as the trimmed list text.
            For ID = 0 To List2.Items.Count - 1

                commrec2 = New SQLiteCommand("INSERT INTO " & TableString & " (MainItem,RecipeIngredient,Qty) VALUES (@MainItem, @RecipeIngredient,@Qty)", SQLconnect2)

                commrec2.Parameters.AddWithValue("@MainItem", Microsoft.VisualBasic.Trim(UCase(Text1.Text)))
                commrec2.Parameters.AddWithValue("@RecipeIngredient", Microsoft.VisualBasic.Trim(VB6.GetItemString(List2, ID)))
                commrec2.Parameters.AddWithValue("@Qty", Microsoft.VisualBasic.Trim(VB6.GetItemString(List3, ID)))

                commrec2.ExecuteNonQuery()

            Next

            ' Both lists are emptied after saving, so the next item starts without leftover
            ' ingredients.
            List2.Items.Clear()
            List3.Items.Clear()

            SQLconnect2.Close()
            '*************************************************************************************************
            'blog the Modifiers
            '*************************************************************************************************
            If UCase(Microsoft.VisualBasic.Trim(Combo1.Text)) = "MODIFIER" Then
                Module1.OpenModifiers()

                SQLconnect2 = New SQLiteConnection(Module1.SQLConnectionString)
                commrec = New SQLiteCommand(Module1.SqlCommandString, SQLconnect2)

                SQLconnect2.Open()

                ' Deleting every menu row for this modifier first means the saved set matches
                ' List1 exactly, with no duplicates left from earlier saves.
                commrecorc = New SQLiteCommand("DELETE FROM " & TableString & " WHERE modifier = @modifier", SQLconnect2)

                commrecorc.Parameters.AddWithValue("@modifier", UCase(Microsoft.VisualBasic.Trim(Text1.Text)))

                commrecorc.ExecuteNonQuery()

                For ID = 0 To List1.Items.Count - 1

                    commrec2 = New SQLiteCommand("INSERT INTO " & TableString & " (modifier,Menu) VALUES (@modifier, @Menu)", SQLconnect2)

                    commrec2.Parameters.AddWithValue("@modifier", Microsoft.VisualBasic.Trim(UCase(Text1.Text)))
                    commrec2.Parameters.AddWithValue("@Menu", Microsoft.VisualBasic.Trim(VB6.GetItemString(List1, ID)))

                    commrec2.ExecuteNonQuery()
                Next
                List1.Items.Clear()

                SQLconnect2.Close()
            End If
            Finally
                SQLconnect2.Close()
            End Try

            ' The modifier menu controls are hidden again after the save, because the form is
            ' returning to add mode.
            List1.Visible = False
            Button4.Visible = False
            Combo3.Visible = False
            Frame3.Visible = False

            ' This message is shown after all blocks have run. None of the blocks above checks its
            ' row count for failure, apart from deciding whether to insert.
            MsgBox("Database Succesfully updated!", MsgBoxStyle.Information, "Information")


            'go to Add Mode
            Button20_Click(Button20, New System.EventArgs())

            'this needs to be first then
            Button18.Visible = True
            Button23.Visible = True
            Button24.Visible = True

            ' The update-mode buttons, including this one, are hidden and the add-mode buttons are
            ' shown. Text1 is made editable again so a new item id can be typed.
            Button19.Visible = False
            Button17.Visible = False
            Button21.Visible = False

            Text1.ReadOnly = False

            ' Button20's handler runs a second time, now after the button and read-only changes
            ' have been applied.
            Button20_Click(Button20, New System.EventArgs())

        End If

    End Sub

End Class
