Imports Excel = Microsoft.Office.Interop.Excel


Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Newtonsoft

Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System
Imports System.Data.SqlTypes


Imports SIM

Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "TextBox1 Keypress sub"
    ''' <summary>
    ''' Runs on every keystroke in the item-code box Text1, but real work happens only on Enter. The
    ''' coupon paths call this same handler again with a synthetic Enter to ring up a coupon line,
    ''' so it must stay re-entrant. It reads and writes form-level state: array1, k, t2, t3, t4, t8,
    ''' t22, t44, t88, dscnt, AutoComplete, result, and the coupon restriction flags. The queries
    ''' also rely on the TableString and SqlCommandString values that each Open* helper leaves
    ''' behind.
    ''' </summary>
    Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        ' KeyAscii holds the typed character's code. The codes tested below are 13 for Enter, 8
        ' for Backspace, 127 for Delete and 27 for Escape.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Guard for all work: the item box must be non-blank, and the quantity box Text7 must be
        ' numeric without a leading minus sign. IsNumeric accepts decimals such as "0.75", which
        ' weighed items need. If the item box is blank but the quantity is valid, neither branch
        ' runs and the key passes through untouched.
        If Not Trim(Text1.Text) = "" And IsNumeric(Text7.Text) = True And Not Strings.Left(Trim(Text7.Text), 1) = "-" Then
            ' Editing keys switch AutoComplete off. The shown code turns it back on only after its
            ' own recursive ring-ups, and only when AutoCompleteSetting is True.
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False

            ' tDiscnt is the percentage discount applied to this line, as a value from 0 to 100; 0
            ' means no discount and no label change.
            Dim tDiscnt As Single
            Dim evalue As Single
            Dim ivalue As Single
            ' Despite its name, NOTEstr is a Single that holds the rounded line price. The totals
            ' and the pole display read it.
            Dim NOTEstr As Single
            Dim QTY As Single
            ' NOS is True when a quantity-tracked item has less stock than the quantity asked for.
            ' Such an item is warned about but never added to the sale.
            Dim NOS As Boolean
            ' ok becomes True when the code matched an inventory row (item path) or a coupon row
            ' (coupon path). Its value decides which branch runs next.
            Dim ok As Boolean
            Dim markupAmt As Single
            Dim itemDiscount As Single
            Dim cpnname As String
            Dim cpncd As String
            ' PriceDscnt is a fixed-amount coupon value and PercDscnt a percentage. A nonzero
            ' PriceDscnt takes precedence, so PercDscnt is used only when the fixed amount is 0.
            Dim PriceDscnt As Single
            Dim PercDscnt As Single
            ' found, found2 and found3 record whether an UPDATE touched a row, so that the
            ' matching INSERT runs only when the row does not exist yet.
            Dim found, found2, found3, found4 As Boolean
            Dim NoSaleItems As Boolean
            ' Each row of taxArray is one distinct (tax, tax2) rate pair. Column 2 holds the
            ' summed price of every sales line carrying that pair.
            Dim taxArray(,) As String
            ' j counts the filled rows of taxArray. It starts at 0, so an empty sales table yields
            ' no tax groups.
            Dim j As Short
            Dim i As Short
            Dim itemIndex As Short
            Dim x As Short
            ' currentSubtotal is the base for a percentage coupon. It starts at 0 on each call,
            ' which the AffectedItem summation relies on.
            Dim currentSubtotal As Double

            ' The form-level discount is copied at entry. A recursive coupon ring-up copies it
            ' again, so a coupon line gets the same percentage applied to its negative price.
            tDiscnt = dscnt
            ok = False
            ' q2 doubles as the inventory ItemID of the coupon pseudo-item, and q3 as its class
            ' and Markup class. q4 holds the same text that the reset steps write literally into
            ' that pseudo-item.
            q1 = "No such item in inventory ! Would you like to insert this item in inventory now?"
            q2 = "COUPON DISCOUNT"
            q3 = "COUPONS"
            q4 = "Coupon needs to be Scanned!"


            '============ Start: After pressing the ENTER KEY, Add to DATA GRID ==================================
            If KeyAscii = 13 And Not Trim(Text1.Text) = "" Then

                ' When PostTaxInsertion is True, item prices exclude tax and taxes are added on
                ' top of the total. The Else path treats prices as tax-inclusive and extracts the
                ' taxes from them. Both paths otherwise follow the same steps: inventory lookup,
                ' stock check, recipe deduction, markup/printer lookup, sales insert, tax rebuild
                ' and pole display.
                If PostTaxInsertion = True Then

                    '============== START
                    Call OpenInventory()
                    ' Step one looks up the scanned code in Inventory. Both this lookup and the
                    ' recipe lookup use the trimmed, uppercased code, so a typed "abc1" searches
                    ' for "ABC1".
                    Dim sqlConnection2 As New SQLite.SQLiteConnection(SQLConnectionString)
                    Dim cmd2 As New SQLite.SQLiteCommand("SELECT * FROM Inventory WHERE ItemID = @Text1", sqlConnection2)
                    cmd2.Parameters.AddWithValue("@Text1", Trim(UCase(Text1.Text)))

                    sqlConnection2.Open()
                    Dim reader As SQLite.SQLiteDataReader = cmd2.ExecuteReader()
                    ' The rows are loaded into a DataTable and bound to BindingSource1, so Current
                    ' yields the first matching row. When nothing matched, Current is Nothing,
                    ' which is why view is read only inside the Count check.
                    Dim dt As New DataTable(TableString)
                    dt.Load(reader)
                    BindingSource1.DataSource = dt
                    Dim view As DataRowView = BindingSource1.Current
                    If Me.BindingSource1.Count > 0 Then
                        ' The item's automated sale, when it is on now, adds its percentage to the
                        ' line's discount.
                        tDiscnt = tDiscnt + AutomatedSaleDiscount(view.Row("AutomatedSale"))
                        ' With a 10 percent discount, an item described as "Burger" is labelled
                        ' "Burger | 10% Discount" on the ticket. The tax-inclusive path puts the
                        ' label in front instead.
                        If tDiscnt > 0 Then
                            array1(0) = view.Row("itemdescription") & " | " & tDiscnt & "% Discount"
                        Else
                            array1(0) = view.Row("itemdescription")
                        End If
                        ' A zero supply price is replaced by 0.0001, so the line price is never
                        ' exactly zero before rounding. With 2 decimals, quantity 2 gives 0.0002,
                        ' which FormatNumber shows as 0.00.
                        If CDbl(view.Row("supplyprice")) <> 0 Then
                            array1(1) = view.Row("supplyprice")
                        Else
                            array1(1) = CStr(0.0001)
                        End If
                        ' array1 slots used here: 0 is the description, 1 the unit price, 2 the
                        ' class, 4 the stock, 7 the markup percent. Slots 5, 8, 10 and 11 are
                        ' filled further on. array1 is form state, so any slot not assigned on
                        ' this call keeps its earlier value.
                        array1(2) = view.Row("Class")
                        array1(4) = view.Row("stock")
                        array1(7) = view.Row("markup")
                        ' For a weighed item, Text7's double-click handler runs after the prompt.
                        ' Every quantity check and price calculation below reads Text7 afterwards,
                        ' so whatever that handler leaves there is what gets priced and deducted.
                        If view.Row("weighed") Then
                            MsgBox("This item needs to be weighed!" & vbLf & "Please place it on the Weigh Scale and click " & Chr(34) & "OK" & Chr(34) & ".", MsgBoxStyle.Information, "Weigh Item")
                            Text7_DoubleClick(Text7, New System.EventArgs())
                        End If
                        ' This is a warning only. With lsa set, stock 3 and threshold lsan 5, the
                        ' message appears and the sale continues.
                        If view.Row("lsa") And view.Row("stock") <= view.Row("lsan") Then
                            MsgBox("Your stock is low for this item ! You have only " & view.Row("stock") & " qty. of this item left! Please go to the Low stock report to find out about other items you may be running low on!", MsgBoxStyle.Information, "LOW STOCK !")
                        End If
                        ' This is only a warning for a tracked item whose stock is below the
                        ' requested quantity. The NOS decision below repeats the comparison and is
                        ' what actually keeps the line off the ticket.
                        If Not view.Row("dtq") And view.Row("stock") < CSng(Me.Text7.Text) Then
                            MsgBox("Your stock quantity is " & view.Row("stock") & " for this item!" & vbCrLf & "Please go to " & Chr(34) & "Inventory" & Chr(34) & " and add quantity for" & vbCrLf & "this item or mark it as " & Chr(34) & "Do not track quantity" & Chr(34) & "!", MsgBoxStyle.Information, "LOW STOCK !")
                        End If

                        evalue = CSng(array1(4))
                        ivalue = CSng(Text7.Text)
                        ' Items flagged dtq never have their stock checked or changed here.
                        If view.Row("dtq") Then
                            NOS = False
                        Else

                            ' For example, stock 2 and quantity 3 set NOS and write nothing. Stock
                            ' 10 and quantity 3 write a new stock of 7.
                            If evalue < ivalue = True Then
                                NOS = True
                            Else
                                NOS = False
                                ' The new stock is computed in code from the value just read,
                                ' rather than as stock minus a parameter in SQL. The command runs
                                ' on the connection that is still open from the lookup.
                                Dim cmd22 As New SQLite.SQLiteCommand("UPDATE Inventory SET  stock = @stock WHERE itemID = @itemID", sqlConnection2)
                                cmd22.Parameters.AddWithValue("@stock", view.Row("stock") - CDbl(Me.Text7.Text))
                                cmd22.Parameters.AddWithValue("@itemID", view.Row("itemID"))
                                cmd22.ExecuteNonQuery()
                            End If
                        End If

                        ' The item's supplier ID is kept in array1 slot 5 alongside the other
                        ' looked-up fields.
                        array1(5) = view.Row("supplierid")

                        ' Reaching here means the code is a real inventory item, so the coupon and
                        ' unknown-item branches below are skipped.
                        ok = True
                    End If
                    reader.Close()
                    sqlConnection2.Close()

                    ' Found items are rung up. Anything else is tried as a coupon code, and
                    ' failing that, the operator is offered to add it as a new item.
                    If ok = True Then

                        '=============================================================================================================================================================================
                        '' ''Deduct sold recipe's ingredient quantity from overall inventory quantity METHOD
                        '' ''=============================================================================================================================================================================

                        Call OpenRecipeDeductions()
                        ' OpenRecipeDeductions points TableString at the recipe table. Each row
                        ' whose MainItem equals the sold code names one ingredient ID and its
                        ' per-unit quantity.
                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                        cmd2 = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE MainItem = @MainItem", sqlConnection2)
                        cmd2.Parameters.AddWithValue("@MainItem", Trim(UCase(Text1.Text)))
                        sqlConnection2.Open()

                        Dim rdr As SQLite.SQLiteDataReader
                        Dim tmpstr As String
                        Dim tmpstr2 As String
                        rdr = cmd2.ExecuteReader
                        ' Ingredient IDs and quantities are collected into two parallel "~"-joined
                        ' lists. tmpstr starts as Nothing and Trim of Nothing gives "", so the
                        ' first row starts each list. An ID or Qty containing "~" would push the
                        ' two lists out of step.
                        Do While rdr.Read
                            If Trim(tmpstr) = "" Then
                                tmpstr = rdr("RecipeIngredient")
                                tmpstr2 = rdr("Qty")
                            Else
                                tmpstr = tmpstr & "~" & rdr("RecipeIngredient")
                                tmpstr2 = tmpstr2 & "~" & rdr("Qty")
                            End If
                        Loop
                        rdr.Close()

                        ' An item with no recipe rows, or one refused for want of stock (NOS),
                        ' skips the deduction loop entirely.
                        If Not Trim(tmpstr) = "" And NOS = False Then
                            Dim Ingredient() As String = Trim(tmpstr).Split("~")
                            Dim Quantity() As String = Trim(tmpstr2).Split("~")
                            Dim idx As Integer
                            ' Each ingredient's stock drops by sold quantity times recipe
                            ' quantity. Selling 2 of an item whose recipe lists 0.25 of an
                            ' ingredient removes 0.5 from that ingredient, regardless of the
                            ' ingredient's dtq flag.
                            For idx = 0 To UBound(Ingredient)
                                ' OpenInventory is called on each pass so that TableString names
                                ' the inventory table for the UPDATE. The subtraction happens
                                ' inside SQL against the current stock.
                                Call OpenInventory()
                                Dim cmd22 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET  stock = stock - @stock WHERE itemID = @itemID", sqlConnection2)
                                cmd22.Parameters.AddWithValue("@stock", CDbl(Text7.Text) * CDbl(Quantity(idx)))
                                cmd22.Parameters.AddWithValue("@itemID", Ingredient(idx))
                                ' Errors are swallowed per ingredient, so one failing update
                                ' neither stops the sale nor skips the remaining ingredients. An
                                ' ingredient ID with no inventory row simply updates nothing.
                                Try
                                    cmd22.ExecuteNonQuery()
                                Catch ex As Exception
                                End Try
                            Next
                        End If
                        sqlConnection2.Close()

                        '=============================================================================================================================================================================

                        Call OpenMarkup()
                        ' The item's class is looked up in Markup to get its kitchen/bar print
                        ' routing and its two tax rates. The class name is trimmed and uppercased
                        ' first.
                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                        cmd2 = New SQLite.SQLiteCommand("SELECT * FROM Markup WHERE Class = @Class", sqlConnection2)
                        cmd2.Parameters.AddWithValue("@Class", Trim(UCase(array1(2))))
                        sqlConnection2.Open()
                        reader = cmd2.ExecuteReader()
                        dt = New DataTable(TableString)
                        dt.Load(reader)
                        BindingSource1.DataSource = dt
                        view = BindingSource1.Current

                        ' If the class has no Markup row, slots 8 and 10 of array1 are set to 0
                        ' (no tax) and slot 11 to "none" (no printer).
                        If Me.BindingSource1.Count > 0 Then
                            ' The print target is "K" for the kitchen only, "B" for the bar only,
                            ' and "KB" for both. The four tests are mutually exclusive, so exactly
                            ' one applies.
                            If view.Row("KitchenPrinter") And Not view.Row("BarPrinter") Then
                                array1(11) = "K"
                            End If
                            If view.Row("BarPrinter") And Not view.Row("KitchenPrinter") Then
                                array1(11) = "B"
                            End If
                            If view.Row("KitchenPrinter") And view.Row("BarPrinter") Then
                                array1(11) = "KB"
                            End If
                            ' With neither printer set, a MODIFIER-class line copies the value in
                            ' column 8 of the last grid row. A modifier rung right after its item
                            ' therefore follows that item's routing. On an empty grid it gets
                            ' "none" and the operator is warned about the order.
                            If Not view.Row("KitchenPrinter") And Not view.Row("BarPrinter") Then
                                If Trim(UCase(array1(2))) = "MODIFIER" Then
                                    If DataGridView1.RowCount > 0 Then
                                        array1(11) = DataGridView1.Item(8, DataGridView1.RowCount - 1).Value
                                    Else
                                        array1(11) = "none"
                                        MsgBox("Please place/use the modifiers after the Item! Item first, then modifier! Otherwise the software may mix-up which modifier goes with which Item and it will not print the modifier to the desired Printer.", MsgBoxStyle.Critical, "Improper Use")
                                    End If
                                Else
                                    array1(11) = "none"
                                End If
                            End If
                            ' Slots 8 and 10 take the class's two tax rates as percentages. They
                            ' decide which subtotal the line joins and feed the tax rebuild below.
                            array1(8) = view.Row("tax")
                            array1(10) = view.Row("tax2")


                        Else
                            array1(8) = 0
                            array1(10) = 0
                            array1(11) = "none"
                        End If
                        reader.Close()
                        sqlConnection2.Close()


                        ' Only lines with enough stock, or with untracked stock, are inserted. An
                        ' out-of-stock item has by now shown its warnings.
                        If NOS = False Then

                            '=============================================================================================================================================================================
                            '' ''ADDS TO SALES GRID METHOD
                            '' ''=============================================================================================================================================================================

                            Call OpenSalesGrid()
                            ' OpenSalesGrid points TableString and SqlCommandString at the sales
                            ' ticket table used by the insert and the tax rebuild.
                            sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                            cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                            sqlConnection2.Open()
                            ' QTY is the extended price, not a quantity: a unit price of 4.50
                            ' times quantity 2 gives 9.00.
                            QTY = (CDbl(array1(1)) * CDbl(Text7.Text))
                            ' Markup is a percentage of the extended price: 9.00 at 20 percent
                            ' adds 1.80.
                            markupAmt = (CSng((QTY * array1(7)) / 100))
                            ' The discount applies after markup: (9.00 + 1.80) at 10 percent is
                            ' 1.08, so the line price becomes 9.72.
                            itemDiscount = ((QTY + markupAmt) * tDiscnt) / 100

                            ' While ImgChk3 is visible, both rates are forced to zero. The line is
                            ' then stored untaxed and counted in the untaxed subtotal.
                            If ImgChk3.Visible = True Then
                                array1(8) = 0
                                array1(10) = 0
                            End If

                            ' The line price is rounded to Decimals1 places through FormatNumber
                            ' and then held as a Single.
                            NOTEstr = FormatNumber(CSng(QTY + markupAmt - itemDiscount), Decimals1)
                            Dim cmd23 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (itemno,Description,supply,price,qty,itemid,tax,tax2,PrintTo) VALUES (@itemno,@Description,@supply,@price,@qty,@itemid,@tax,@tax2,@PrintTo)", sqlConnection2)
                            '=============================================================================================================================================================================

                            cmd23.Parameters.AddWithValue("@itemno", (k + 1))
                            cmd23.Parameters.AddWithValue("@Description", array1(0))
                            ' The supply column keeps the unit price before markup and discount,
                            ' while price holds the rounded line total.
                            cmd23.Parameters.AddWithValue("@supply", array1(1))
                            ' This path stores price as a Double parsed back from the formatted
                            ' text.
                            cmd23.Parameters.AddWithValue("@price", CDbl(FormatNumber(QTY + markupAmt - itemDiscount, Decimals1)))
                            cmd23.Parameters.AddWithValue("@qty", Text7.Text)
                            cmd23.Parameters.AddWithValue("@itemid", Trim(UCase(Text1.Text)))
                            cmd23.Parameters.AddWithValue("@tax", array1(8))
                            cmd23.Parameters.AddWithValue("@tax2", array1(10))
                            ' PrintTo carries the K/B/KB/none routing, or the value copied from
                            ' the previous row for modifiers.
                            cmd23.Parameters.AddWithValue("@PrintTo", array1(11))

                            cmd23.ExecuteNonQuery()

                            ' Lines with both rates at zero add straight to the untaxed subtotal
                            ' Text3. Taxed lines accumulate in the form-level t44, which is shown
                            ' in Text4. A coupon line lands in Text3, because its COUPONS class is
                            ' given zero rates.
                            If (array1(8) = 0 And array1(10) = 0) Then
                                Text3.Text = FormatNumber(CDbl(Text3.Text) + NOTEstr, Decimals1)
                            Else
                                t44 = t44 + NOTEstr
                                Text4.Text = FormatNumber(t44, Decimals1)
                                ' Only this path re-formats Text3 after a taxed line; the
                                ' tax-inclusive path leaves it as is.
                                Text3.Text = FormatNumber(Text3.Text, Decimals1)
                            End If

                            ' t3 and t4 mirror the two subtotal boxes as numbers for the
                            ' grand-total formula.
                            t3 = CSng(Text3.Text)
                            t4 = CSng(Text4.Text)
                            sqlConnection2.Close()

                            ' Taxes are not incremented for the new line. Every row in the sales
                            ' table is re-read and both tax totals are rebuilt from scratch, so
                            ' the tax boxes reflect all rows currently in that table.
                            Call OpenSalesGrid()
                            sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                            cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                            ' The row count sizes taxArray. The number of distinct rate pairs can
                            ' never exceed the number of rows, so the array is large enough.
                            Dim cmd233 As New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString, sqlConnection2)
                            sqlConnection2.Open()
                            ' The query in SqlCommandString must return tax, tax2 and price
                            ' columns for every sales line.
                            Dim reader2 As SQLite.SQLiteDataReader = cmd2.ExecuteReader
                            Dim Record As Integer

                            Record = cmd233.ExecuteScalar
                            ' With no rows, taxArray is never allocated and j stays 0. The summing
                            ' loop then runs zero times and both taxes become 0.
                            If Record > 0 Then
                                j = 0
                                Dim matched As Boolean = False
                                ReDim taxArray(Record - 1, 2)
                                ' Rows are grouped by their exact (tax, tax2) text after trimming.
                                ' Each group's prices are summed, so tax is computed once per rate
                                ' pair rather than per line.
                                Do While reader2.Read
                                    If j = 0 Then
                                        taxArray(0, 0) = reader2("tax")
                                        taxArray(0, 1) = reader2("tax2")
                                        taxArray(0, 2) = FormatNumber(reader2("price"), Decimals1)
                                        j = j + 1
                                    Else
                                        ' The scan runs from j down to 0 and includes the
                                        ' still-empty slot j. Its entries are Nothing, and Trim
                                        ' gives "" for them, so that slot can only match a row
                                        ' whose rates are blank.
                                        For i = j To 0 Step -1
                                            If Trim(reader2("tax")) = Trim(taxArray(i, 0)) And Trim(reader2("tax2")) = Trim(taxArray(i, 1)) Then
                                                ' Each running group sum is re-rounded to Decimals1
                                                ' places and stored back as text.
                                                taxArray(i, 2) = FormatNumber(taxArray(i, 2) + reader2("price"), Decimals1)
                                                matched = True
                                            End If
                                        Next
                                        ' On a match, j is lowered by one and then raised again,
                                        ' so it does not change. Otherwise the row starts a new
                                        ' group at j and j grows. For example, rows (7,0,10.00),
                                        ' (7,0,5.00) and (0,0,3.00) end as groups (7,0,15.00) and
                                        ' (0,0,3.00) with j = 2.
                                        If matched = True Then
                                            j = j - 1
                                        Else
                                            taxArray(j, 0) = reader2("tax")
                                            taxArray(j, 1) = reader2("tax2")
                                            taxArray(j, 2) = FormatNumber(reader2("price"), Decimals1)
                                        End If
                                        matched = False
                                        j = j + 1
                                    End If
                                Loop
                            End If
                            reader2.Close()
                            sqlConnection2.Close()
                            ' t22 and t88 are form-level tax accumulators and must be zeroed
                            ' before summing, or earlier totals would carry over.
                            t22 = 0
                            t88 = 0
                            For i = 0 To j - 1
                                ' In the tax-exclusive model, tax is group price times rate over
                                ' 100, rounded per group before summing. 15.00 at 7 percent gives
                                ' 1.05, and 3.00 at 0 percent gives 0.
                                t22 = t22 + FormatNumber(taxArray(i, 2) * taxArray(i, 0) / 100, Decimals1)

                                t88 = t88 + FormatNumber(taxArray(i, 2) * taxArray(i, 1) / 100, Decimals1)
                            Next

                            ' Text2 shows the first tax and Text8 the second. t2 and t8 are parsed
                            ' back from the formatted text, so the total uses the rounded values.
                            Text2.Text = FormatNumber(t22, Decimals1)
                            Text8.Text = FormatNumber(t88, Decimals1)
                            t2 = CSng(Text2.Text)
                            t8 = CSng(Text8.Text)

                            ' The grand total is tax + untaxed subtotal + taxed subtotal + second
                            ' tax. With the example above, 1.05 + 3.00 + 15.00 + 0 = 19.05.
                            Text5.Text = FormatNumber(t2 + t3 + t4 + t8, Decimals1)
                            If LCase(Trim(PolePORT)) <> "none" Then
                                DescText = array1(0)
                                PriceText = FormatNumber(NOTEstr, Decimals1)
                                TotalText = "TOTAL:"
                                TotPriceText = Trim(Me.Label11.Text) & " " & Trim(Me.Text5.Text)
                                Pole_Clear_1()
                                Pole_Clear_2()
                                Pole_Item_Price_1()
                                Pole_Total_2()
                            End If
                            DataGridView1.Refresh()
                            ' k grows only after a successful insert, so the next line's itemno is
                            ' k + 1 and numbering has no gaps for rejected items.
                            k = k + 1
                        End If

                    Else

                        ' The code was not an inventory item, so it is tried as a coupon.
                        ' upper(cpncode) is compared with the uppercased input, which makes the
                        ' match case-insensitive for ASCII codes.
                        Call OpenCoupons()
                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                        cmd2 = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(cpncode) = @cpncode", sqlConnection2)
                        cmd2.Parameters.AddWithValue("@cpncode", Trim(UCase(Text1.Text)))
                        sqlConnection2.Open()

                        reader = cmd2.ExecuteReader()
                        ' If several coupon rows share the code, each read overwrites the previous
                        ' one and the last row wins.
                        Do While reader.Read
                            ' Input equal to this literal is never accepted as a coupon. ok stays
                            ' False and the code falls through to the add-item prompt.
                            If Not Trim(Text1.Text) = "123456789012" Then
                                cpnname = reader.Item("cpnname")
                                cpncd = reader.Item("cpncode")
                                PriceDscnt = reader.Item("pricedscnt")
                                PercDscnt = reader.Item("percentagedscnt")
                                ok = True
                            End If
                        Loop
                        reader.Close()
                        sqlConnection2.Close()

                        If ok = True Then
                            ' The restriction flags and lists are form-level and would otherwise
                            ' keep the previous coupon's results. They are all reset before this
                            ' coupon's restrictions are loaded.
                            ClassRestrictions = False
                            DateRestrictions = False
                            DayRestrictions = False
                            ItemRestrictions = False
                            TimeRestrictions = False
                            ClassRestrictionCleared = False
                            DateRestrictionCleared = False
                            DayRestrictionCleared = False
                            ItemRestrictionCleared = False
                            TimeRestrictionCleared = False
                            ' ReDim with bound 0 leaves each list with a single empty element,
                            ' discarding earlier contents.
                            ReDim ValidClass(0)
                            ReDim ValidDate(0)
                            ReDim ValidDay(0)
                            ReDim ValidItem(0)
                            ReDim ValidTime(0)
                            ReDim RungClass(0)
                            AffectedItem = Nothing
                            ' The restrictions are loaded by coupon name before they are checked.
                            ' Swapping these two calls would check the lists just emptied above.
                            GetCouponRestrictions(cpnname)
                            CheckCouponRestrictions()
                            ' Categories without restrictions pass automatically. A restricted
                            ' category passes only if one of the two calls above set its Cleared
                            ' flag, because this code never sets that flag for a restricted
                            ' category.
                            If ClassRestrictions = False Then
                                ClassRestrictionCleared = True
                            End If
                            If DayRestrictions = False Then
                                DayRestrictionCleared = True
                            End If
                            If ItemRestrictions = False Then
                                ItemRestrictionCleared = True
                            End If
                            If TimeRestrictions = False Then
                                TimeRestrictionCleared = True
                            End If
                            If DateRestrictions = False Then
                                DateRestrictionCleared = True
                            End If
                            ' The checks nest in the order class, date, day, item, time. Only the
                            ' first failure is reported, by the matching Else at the bottom, and
                            ' later categories are not looked at.
                            If ClassRestrictionCleared = True Then
                                If DateRestrictionCleared = True Then
                                    If DayRestrictionCleared = True Then
                                        If ItemRestrictionCleared = True Then
                                            If TimeRestrictionCleared = True Then
                                                ' A nonzero fixed amount is forced negative, so 5
                                                ' and -5 both become -5. This value becomes the unit
                                                ' price of the coupon pseudo-item.
                                                If Not PriceDscnt = 0 Then
                                                    If PriceDscnt > 0 Then
                                                        PriceDscnt = PriceDscnt * -1
                                                    End If
                                                    ' The coupon is rung up as the inventory pseudo-item
                                                    ' whose ID is q2. An UPDATE is tried first and the
                                                    ' row is inserted only if none was touched. The row
                                                    ' carries dtq = 1, so no stock is ever tracked for
                                                    ' it.
                                                    Call OpenInventory()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    sqlConnection2.Open()
                                                    Dim cmd26 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplyprice = @supplyprice, itemdescription = @itemdescription, datesupplied = @datesupplied WHERE itemid = @itemid", sqlConnection2)
                                                    cmd26.Parameters.AddWithValue("@supplyprice", CDbl(FormatNumber(PriceDscnt, Decimals1)))
                                                    cmd26.Parameters.AddWithValue("@itemdescription", "Coupon#: " & cpncd)
                                                    ' The date goes through a short-date string and
                                                    ' back, which keeps today's date without a time
                                                    ' part.
                                                    cmd26.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                                                    cmd26.Parameters.AddWithValue("@itemid", q2)
                                                    Dim RecNum As Integer
                                                    RecNum = cmd26.ExecuteNonQuery()
                                                    If RecNum > 0 Then
                                                        found = True
                                                    End If
                                                    If found = False Then
                                                        Dim cmd27 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (ItemID,itemdescription,supplyprice,datesupplied,Class,dtq) VALUES (@ItemID,@itemdescription,@supplyprice,@datesupplied,@Class,@dtq)", sqlConnection2)
                                                        cmd27.Parameters.AddWithValue("@ItemID", q2)
                                                        cmd27.Parameters.AddWithValue("@itemdescription", "Coupon#: " & cpncd)
                                                        cmd27.Parameters.AddWithValue("@supplyprice", CDbl(FormatNumber(PriceDscnt, Decimals1)))
                                                        cmd27.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                                                        cmd27.Parameters.AddWithValue("@Class", q3)
                                                        cmd27.Parameters.AddWithValue("@dtq", 1)
                                                        cmd27.ExecuteNonQuery()
                                                    End If
                                                    sqlConnection2.Close()

                                                    ' The COUPONS class is upserted in Markup with both
                                                    ' rates at zero. The recursive ring-up below
                                                    ' therefore stores the coupon line untaxed and adds
                                                    ' it to Text3.
                                                    Call OpenMarkup()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    sqlConnection2.Open()
                                                    Dim cmd28 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2=@tax2 WHERE Class = @Class", sqlConnection2)
                                                    cmd28.Parameters.AddWithValue("@tax", 0)
                                                    cmd28.Parameters.AddWithValue("@tax2", 0)
                                                    cmd28.Parameters.AddWithValue("@Class", q3)
                                                    RecNum = cmd28.ExecuteNonQuery()
                                                    If RecNum > 0 Then
                                                        found2 = True
                                                    End If
                                                    If found2 = False Then
                                                        Dim cmd29 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (tax,tax2,Class) VALUES (@tax,@tax2,@Class)", sqlConnection2)
                                                        cmd29.Parameters.AddWithValue("@tax", 0)
                                                        cmd29.Parameters.AddWithValue("@tax2", 0)
                                                        cmd29.Parameters.AddWithValue("@Class", q3)
                                                        cmd29.ExecuteNonQuery()
                                                    End If
                                                    sqlConnection2.Close()

                                                    ' A supplier row with ID "NONE" is upserted with
                                                    ' "none" placeholders. It is matched through
                                                    ' upper(supplierid), so any casing of an existing
                                                    ' row is updated rather than duplicated.
                                                    Call OpenSupplier()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    sqlConnection2.Open()
                                                    Dim cmd30 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", sqlConnection2)
                                                    cmd30.Parameters.AddWithValue("@supplierweb", "none")
                                                    cmd30.Parameters.AddWithValue("@supplierservice", "none")
                                                    cmd30.Parameters.AddWithValue("@Comments", "none")
                                                    cmd30.Parameters.AddWithValue("@supplierid", "NONE")
                                                    cmd30.Parameters.AddWithValue("@supplierweb2", "none")
                                                    cmd30.Parameters.AddWithValue("@supplierservice2", "none")
                                                    cmd30.Parameters.AddWithValue("@Comments2", "none")
                                                    RecNum = cmd30.ExecuteNonQuery()
                                                    If RecNum > 0 Then
                                                        found3 = True
                                                        found4 = True
                                                    End If
                                                    If found3 = False Then
                                                        Dim cmd301 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (supplierweb, supplierservice, Comments, supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", sqlConnection2)
                                                        cmd301.Parameters.AddWithValue("@supplierweb", "none")
                                                        cmd301.Parameters.AddWithValue("@supplierservice", "none")
                                                        cmd301.Parameters.AddWithValue("@Comments", "none")
                                                        cmd301.Parameters.AddWithValue("@supplierid", "NONE")
                                                        cmd301.ExecuteNonQuery()
                                                    End If
                                                    sqlConnection2.Close()

                                                    ' AutoComplete is held off while the item box is set
                                                    ' programmatically and Enter is replayed.
                                                    AutoComplete = False
                                                    ' The item box now holds the pseudo-item ID, so the
                                                    ' replayed Enter rings up the coupon through the
                                                    ' normal item path.
                                                    Text1.Text = q2
                                                    ' The inner call finds the pseudo-item in inventory
                                                    ' and takes the item path, so it cannot recurse
                                                    ' again. It prices the coupon as unit price times
                                                    ' Text7 as it stands, inserts the line, rebuilds
                                                    ' taxes and totals, updates the pole display, and
                                                    ' before returning clears Text1 and resets Text7 to
                                                    ' 1.
                                                    Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))
                                                    If AutoCompleteSetting = True Then AutoComplete = True

                                                    ' After the ring-up, the pseudo-item is reset to
                                                    ' price 0 with the placeholder text. Entering its ID
                                                    ' by hand therefore adds only a placeholder line,
                                                    ' priced through the 0.0001 substitution rather than
                                                    ' as a discount.
                                                    Call OpenInventory()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    sqlConnection2.Open()
                                                    Dim cmd31 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplyprice = @supplyprice, itemdescription = @itemdescription WHERE itemid = @itemid", sqlConnection2)
                                                    cmd31.Parameters.AddWithValue("@supplyprice", 0)
                                                    cmd31.Parameters.AddWithValue("@itemdescription", "Coupon needs to be Scanned!")
                                                    cmd31.Parameters.AddWithValue("@itemid", q2)
                                                    cmd31.ExecuteNonQuery()
                                                    sqlConnection2.Close()
                                                Else
                                                    ' For a percentage coupon, the sales table is
                                                    ' checked first. A discount on an empty ticket is
                                                    ' refused with a message.
                                                    Call OpenSalesGrid()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                                                    sqlConnection2.Open()
                                                    reader = cmd2.ExecuteReader
                                                    dt = New DataTable(TableString)
                                                    dt.Load(reader)
                                                    BindingSource1.DataSource = dt
                                                    view = BindingSource1.Current
                                                    If Me.BindingSource1.Count > 0 Then
                                                        NoSaleItems = False
                                                    Else
                                                        NoSaleItems = True
                                                    End If
                                                    reader.Close()
                                                    sqlConnection2.Close()

                                                    If NoSaleItems = False Then
                                                        Call OpenInventory()
                                                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                        sqlConnection2.Open()
                                                        'Get Subtotal here
                                                        If AffectedItem Is Nothing Then
                                                            ' Without AffectedItem, the base is the grand total
                                                            ' minus both taxes. In this tax-exclusive path that
                                                            ' is t3 + t4, for example 19.05 - 0 - 1.05 = 18.00.
                                                            currentSubtotal = FormatNumber(Text5.Text - Text8.Text - Text2.Text, Decimals1)
                                                        Else
                                                            ' Otherwise the base is the sum of the Price cells
                                                            ' of the grid rows whose indexes AffectedItem holds.
                                                            ' It starts from the zero that currentSubtotal has
                                                            ' on every call.
                                                            For itemIndex = 0 To UBound(AffectedItem)
                                                                x = AffectedItem(itemIndex)
                                                                currentSubtotal = currentSubtotal + DataGridView1.Item("price", x).Value
                                                            Next
                                                        End If

                                                        Dim cmd26 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplyprice = @supplyprice, itemdescription = @itemdescription, datesupplied = @datesupplied WHERE itemid = @itemid", sqlConnection2)
                                                        ' The discount is base times percent over 100,
                                                        ' rounded, then negated: 18.00 at 10 percent gives
                                                        ' 1.80, stored as a unit price of -1.80.
                                                        cmd26.Parameters.AddWithValue("@supplyprice", FormatNumber(currentSubtotal * PercDscnt / 100, Decimals1) * -1)
                                                        ' With 2 decimals, a 10 percent coupon is described
                                                        ' as "-10.00% Discount, Coupon#: " followed by the
                                                        ' coupon code.
                                                        cmd26.Parameters.AddWithValue("@itemdescription", "-" & FormatNumber(PercDscnt, Decimals1) & "% Discount, Coupon#: " & cpncd)
                                                        cmd26.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                                                        cmd26.Parameters.AddWithValue("@itemid", q2)
                                                        Dim RecNum As Integer
                                                        RecNum = cmd26.ExecuteNonQuery()
                                                        If RecNum > 0 Then
                                                            found = True
                                                        End If
                                                        If found = False Then
                                                            Dim cmd27 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (itemid, itemdescription, supplyprice, datesupplied, Class, dtq) VALUES (@itemid, @itemdescription, @supplyprice, @datesupplied, @Class, @dtq)", sqlConnection2)
                                                            cmd27.Parameters.AddWithValue("@itemid", q2)
                                                            cmd27.Parameters.AddWithValue("@itemdescription", "-" & FormatNumber(PercDscnt, Decimals1) & "% Discount, Coupon#: " & cpncd)
                                                            cmd27.Parameters.AddWithValue("@supplyprice", FormatNumber(currentSubtotal * PercDscnt / 100, Decimals1) * -1)
                                                            cmd27.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                                                            cmd27.Parameters.AddWithValue("@Class", q3)
                                                            cmd27.Parameters.AddWithValue("@dtq", 1)
                                                            cmd27.ExecuteNonQuery()
                                                        End If
                                                        sqlConnection2.Close()

                                                        Call OpenMarkup()
                                                        ' This step reuses the connection object just closed
                                                        ' and opens it again, rather than creating a new
                                                        ' one.
                                                        cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                                                        sqlConnection2.Open()
                                                        Dim cmd28 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2 = @tax2 WHERE Class = @Class", sqlConnection2)
                                                        cmd28.Parameters.AddWithValue("@tax", 0)
                                                        cmd28.Parameters.AddWithValue("@tax2", 0)
                                                        cmd28.Parameters.AddWithValue("@Class", q3)
                                                        RecNum = cmd28.ExecuteNonQuery()
                                                        If RecNum > 0 Then
                                                            found2 = True
                                                        End If
                                                        If found2 = False Then
                                                            Dim cmd29 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (Class, tax, tax2) VALUES (@Class, @tax, @tax2)", sqlConnection2)
                                                            cmd29.Parameters.AddWithValue("@Class", q3)
                                                            cmd29.Parameters.AddWithValue("@tax", 0)
                                                            cmd29.Parameters.AddWithValue("@tax2", 0)
                                                            cmd29.ExecuteNonQuery()
                                                        End If
                                                        sqlConnection2.Close()

                                                        Call OpenSupplier()
                                                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                        sqlConnection2.Open()
                                                        ' This supplier upsert works like the fixed-amount
                                                        ' one, except that its insert sets only supplierid.
                                                        Dim cmd30 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", sqlConnection2)
                                                        cmd30.Parameters.AddWithValue("@supplierweb", "none")
                                                        cmd30.Parameters.AddWithValue("@supplierservice", "none")
                                                        cmd30.Parameters.AddWithValue("@Comments", "none")
                                                        cmd30.Parameters.AddWithValue("@supplierid", "NONE")
                                                        cmd30.Parameters.AddWithValue("@supplierweb2", "none")
                                                        cmd30.Parameters.AddWithValue("@supplierservice2", "none")
                                                        cmd30.Parameters.AddWithValue("@Comments2", "none")
                                                        RecNum = cmd30.ExecuteNonQuery()
                                                        If RecNum > 0 Then
                                                            found3 = True
                                                            found4 = True
                                                        End If
                                                        If found3 = False Then
                                                            Dim cmd301 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (supplierid) VALUES (@supplierid)", sqlConnection2)
                                                            cmd301.Parameters.AddWithValue("@supplierid", "NONE")
                                                            cmd301.ExecuteNonQuery()
                                                        End If
                                                        sqlConnection2.Close()

                                                        ' The coupon is rung up the same way as a
                                                        ' fixed-amount coupon, through a replayed Enter on
                                                        ' the pseudo-item ID.
                                                        AutoComplete = False
                                                        Text1.Text = q2
                                                        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))
                                                        If AutoCompleteSetting = True Then AutoComplete = True

                                                        ' The pseudo-item is reset to price 0 and the
                                                        ' placeholder text. Loading SqlCommandString's rows
                                                        ' into BindingSource1 here also replaces that
                                                        ' binding's data source.
                                                        Call OpenInventory()
                                                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                        cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                                                        sqlConnection2.Open()
                                                        reader = cmd2.ExecuteReader
                                                        dt = New DataTable(TableString)
                                                        dt.Load(reader)
                                                        BindingSource1.DataSource = dt
                                                        view = BindingSource1.Current
                                                        Dim cmd261 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplyprice = @supplyprice, itemdescription = @itemdescription WHERE itemid = @itemid", sqlConnection2)
                                                        cmd261.Parameters.AddWithValue("@supplyprice", 0)
                                                        cmd261.Parameters.AddWithValue("@itemdescription", "Coupon needs to be Scanned!")
                                                        cmd261.Parameters.AddWithValue("@itemid", q2)
                                                        cmd261.ExecuteNonQuery()
                                                        reader.Close()
                                                        sqlConnection2.Close()
                                                    Else
                                                        ' This message shows only when the coupon passed
                                                        ' every restriction but the sales table has no rows.
                                                        MsgBox(Trim(Text1.Text) & " is a coupon number. The sales ticket is empty, there are no products/services entered to discount!", MsgBoxStyle.Critical, "Error")
                                                    End If
                                                End If
                                            Else
                                                ' The Else messages unwind in reverse order of the
                                                ' nesting: time, item, day of week, date, then
                                                ' class.
                                                MsgBox("This coupon cannot be used in this instance because of time restrictions!", MsgBoxStyle.Critical, "Error")
                                            End If
                                        Else
                                            MsgBox("This coupon cannot be used in this instance. The coupon requires certain item(s) to be rung up in order to use it!", MsgBoxStyle.Critical, "Error")
                                        End If
                                    Else
                                        MsgBox("This coupon cannot be used in this instance because of " & Chr(34) & "day of week" & Chr(34) & " restrictions!", MsgBoxStyle.Critical, "Error")
                                    End If
                                Else
                                    MsgBox("This coupon cannot be used in this instance because of date restrictions!", MsgBoxStyle.Critical, "Error")
                                End If
                            Else
                                MsgBox("This coupon cannot be used in this instance. The coupon requires certain item(s) that belong to certain class(es) to be rung up in order to use it!", MsgBoxStyle.Critical, "Error")
                            End If
                        Else
                            ' The code is neither an item nor a usable coupon. The operator may
                            ' start adding it as a new item, and msgboxYN returns the text "vbYes"
                            ' for the first button.
                            Dim yesno As String = msgboxYN(q1, "Yes", "No", False)
                            If yesno = "vbYes" Then

                                Call OpenEmployee()
                                ' result is form-level and is reset before the two authorization
                                ' checks. Either check alone can set it.
                                result = False
                                sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                ' Authorization succeeds when the current LogIn value equals the
                                ' EmpPass of an employee whose pass10 flag is 1.
                                cmd2 = New SQLite.SQLiteCommand("SELECT * FROM Employee WHERE EmpPass =@EmpPass and pass10 = @pass10", sqlConnection2)
                                cmd2.Parameters.AddWithValue("@EmpPass", LogIn)
                                cmd2.Parameters.AddWithValue("@pass10", 1)
                                sqlConnection2.Open()
                                reader = cmd2.ExecuteReader()
                                dt = New DataTable(TableString)
                                dt.Load(reader)
                                BindingSource1.DataSource = dt
                                view = BindingSource1.Current

                                If Me.BindingSource1.Count > 0 Then
                                    result = True
                                End If
                                reader.Close()
                                sqlConnection2.Close()

                                Call OpenSetupNT()
                                sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                                sqlConnection2.Open()
                                reader = cmd2.ExecuteReader()
                                dt = New DataTable(TableString)
                                dt.Load(reader)
                                BindingSource1.DataSource = dt
                                view = BindingSource1.Current
                                ' The same LogIn also passes if it equals managerpass in the first
                                ' SetupNT row. Only that first row, BindingSource1.Current, is
                                ' compared.
                                If view.Row("managerpass") = LogIn Then result = True
                                reader.Close()
                                sqlConnection2.Close()

                                If result = True Then
                                    ' ''=============================================================================================================================================================================

                                    AutoComplete = False
                                    ' The scanned code is copied into Form2 before the tail of
                                    ' this handler clears Text1, so this copy must stay ahead of
                                    ' that reset. Focus moves to Form2.Text2 so the operator
                                    ' continues entering the new item's details there.
                                    Form2.Text1.Text = Me.Text1.Text
                                    Form2.Show()
                                    Form2.Activate()
                                    Form2.Text2.Focus()
                                    If AutoCompleteSetting = True Then AutoComplete = True
                                Else
                                    MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
                                End If
                            End If
                        End If
                    End If
                    '=============
                    '============== END
                Else
                    '============== START
                    Call OpenInventory()
                    ' The tax-inclusive path repeats the same steps. Its differences are where the
                    ' discount label goes, how price is stored, that Text3 is not re-formatted,
                    ' how taxes are extracted, and that the grand total leaves the taxes out.
                    Dim sqlConnection2 As New SQLite.SQLiteConnection(SQLConnectionString)
                    Dim cmd2 As New SQLite.SQLiteCommand("SELECT * FROM Inventory WHERE ItemID = @Text1", sqlConnection2)
                    cmd2.Parameters.AddWithValue("@Text1", Trim(UCase(Text1.Text)))


                    sqlConnection2.Open()
                    Dim reader As SQLite.SQLiteDataReader = cmd2.ExecuteReader()
                    Dim dt As New DataTable(TableString)
                    dt.Load(reader)
                    BindingSource1.DataSource = dt
                    Dim view As DataRowView = BindingSource1.Current
                    If Me.BindingSource1.Count > 0 Then
                        tDiscnt = tDiscnt + AutomatedSaleDiscount(view.Row("AutomatedSale"))
                        If tDiscnt > 0 Then
                            ' With a 10 percent discount, "Burger" is labelled "10% Discount |
                            ' Burger", with the label in front rather than after.
                            array1(0) = tDiscnt & "% Discount | " & view.Row("itemdescription")
                        Else
                            array1(0) = view.Row("itemdescription")
                        End If
                        If CDbl(view.Row("supplyprice")) <> 0 Then
                            array1(1) = view.Row("supplyprice")
                        Else
                            ' A zero supply price becomes 0.0001 here as well, which rounds to
                            ' zero on display.
                            array1(1) = CStr(0.0001)
                        End If

                        array1(2) = view.Row("Class")
                        array1(4) = view.Row("stock")
                        array1(7) = view.Row("markup")
                        ' Text7 is read after this call, so the weighed quantity used is whatever
                        ' the double-click handler leaves in it.
                        If view.Row("weighed") Then
                            MsgBox("This item needs to be weighed!" & vbLf & "Please place it on the Weigh Scale and click " & Chr(34) & "OK" & Chr(34) & ".", MsgBoxStyle.Information, "Weigh Item")
                            Text7_DoubleClick(Text7, New System.EventArgs())
                        End If
                        If view.Row("lsa") And view.Row("stock") <= view.Row("lsan") Then
                            MsgBox("Your stock is low for this item ! You have only " & view.Row("stock") & " qty. of this item left! Please go to the Low stock report to find out about other items you may be running low on!", MsgBoxStyle.Information, "LOW STOCK !")
                        End If
                        ' This is a warning only; NOS below decides whether the line is added.
                        If Not view.Row("dtq") And view.Row("stock") < CSng(Me.Text7.Text) Then
                            MsgBox("Your stock quantity is " & view.Row("stock") & " for this item!" & vbCrLf & "Please go to " & Chr(34) & "Inventory" & Chr(34) & " and add quantity for" & vbCrLf & "this item or mark it as " & Chr(34) & "Do not track quantity" & Chr(34) & "!", MsgBoxStyle.Information, "LOW STOCK !")
                        End If

                        evalue = CSng(array1(4))
                        ivalue = CSng(Text7.Text)
                        If view.Row("dtq") Then
                            NOS = False
                        Else

                            ' Stock 10 and quantity 3 write 7, while stock 2 and quantity 3 set
                            ' NOS and write nothing.
                            If evalue < ivalue = True Then
                                NOS = True
                            Else
                                NOS = False
                                ' The table comes from TableString, set by the preceding
                                ' OpenInventory call, and the new stock is computed in code from
                                ' the value just read.
                                Dim cmd22 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET stock = @stock WHERE itemid = @itemid", sqlConnection2)
                                cmd22.Parameters.AddWithValue("@stock", view.Row("stock") - CDbl(Me.Text7.Text))
                                cmd22.Parameters.AddWithValue("@itemid", view.Row("itemid"))
                                cmd22.ExecuteNonQuery()
                            End If
                        End If

                        array1(5) = view.Row("supplierid")

                        ok = True
                    End If
                    reader.Close()
                    sqlConnection2.Close()

                    If ok = True Then

                        '=============================================================================================================================================================================
                        '' ''Deduct sold recipe's ingredient quantity from overall inventory quantity METHOD
                        '' ''=============================================================================================================================================================================


                        Call OpenRecipeDeductions()
                        ' The recipe ingredients for the sold code are read from the table
                        ' OpenRecipeDeductions selected.
                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                        cmd2 = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE MainItem = @MainItem", sqlConnection2)
                        cmd2.Parameters.AddWithValue("@MainItem", Trim(UCase(Text1.Text)))
                        sqlConnection2.Open()

                        Dim rdr As SQLite.SQLiteDataReader
                        Dim tmpstr As String
                        Dim tmpstr2 As String
                        rdr = cmd2.ExecuteReader
                        ' The ingredients are collected into the same parallel "~"-joined lists as
                        ' in the tax-exclusive path.
                        Do While rdr.Read
                            If Trim(tmpstr) = "" Then
                                tmpstr = rdr("RecipeIngredient")
                                tmpstr2 = rdr("Qty")
                            Else
                                tmpstr = tmpstr & "~" & rdr("RecipeIngredient")
                                tmpstr2 = tmpstr2 & "~" & rdr("Qty")
                            End If
                        Loop
                        rdr.Close()

                        If Not Trim(tmpstr) = "" And NOS = False Then
                            Dim Ingredient() As String = Trim(tmpstr).Split("~")
                            Dim Quantity() As String = Trim(tmpstr2).Split("~")
                            Dim idx As Integer
                            ' Each ingredient loses sold quantity times recipe quantity, for a line
                            ' that goes on the ticket; failures are ignored one by one.
                            For idx = 0 To UBound(Ingredient)
                                Call OpenInventory()
                                Dim cmd22 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET  stock = stock - @stock WHERE itemID = @itemID", sqlConnection2)
                                cmd22.Parameters.AddWithValue("@stock", CDbl(Text7.Text) * CDbl(Quantity(idx)))
                                cmd22.Parameters.AddWithValue("@itemID", Ingredient(idx))
                                Try
                                    cmd22.ExecuteNonQuery()
                                Catch ex As Exception
                                End Try
                            Next
                        End If
                        sqlConnection2.Close()

                        '=============================================================================================================================================================================

                        Call OpenMarkup()
                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                        ' The class lookup supplies the print routing and the rates. A class with
                        ' no Markup row gets no tax and no printer.
                        cmd2 = New SQLite.SQLiteCommand("SELECT * FROM Markup WHERE Class = @Class", sqlConnection2)
                        cmd2.Parameters.AddWithValue("@Class", Trim(UCase(array1(2))))
                        sqlConnection2.Open()
                        reader = cmd2.ExecuteReader()
                        dt = New DataTable(TableString)
                        dt.Load(reader)
                        BindingSource1.DataSource = dt
                        view = BindingSource1.Current

                        If Me.BindingSource1.Count > 0 Then
                            If view.Row("KitchenPrinter") And Not view.Row("BarPrinter") Then
                                array1(11) = "K"
                            End If
                            If view.Row("BarPrinter") And Not view.Row("KitchenPrinter") Then
                                array1(11) = "B"
                            End If
                            If view.Row("KitchenPrinter") And view.Row("BarPrinter") Then
                                array1(11) = "KB"
                            End If
                            ' Modifiers without their own printer copy column 8 of the last grid
                            ' row. On an empty grid they get "none" and a warning.
                            If Not view.Row("KitchenPrinter") And Not view.Row("BarPrinter") Then
                                If Trim(UCase(array1(2))) = "MODIFIER" Then
                                    If DataGridView1.RowCount > 0 Then
                                        array1(11) = DataGridView1.Item(8, DataGridView1.RowCount - 1).Value
                                    Else
                                        array1(11) = "none"
                                        MsgBox("Please place/use the modifiers after the Item! Item first, then modifier! Otherwise the software may mix-up which modifier goes with which Item and it will not print the modifier to the desired Printer.", MsgBoxStyle.Critical, "Improper Use")
                                    End If
                                Else
                                    array1(11) = "none"
                                End If
                            End If
                            array1(8) = view.Row("tax")
                            array1(10) = view.Row("tax2")


                        Else
                            array1(8) = 0
                            array1(10) = 0
                            array1(11) = "none"
                        End If
                        reader.Close()
                        sqlConnection2.Close()


                        ' Only items with enough stock, or with untracked stock, are inserted into
                        ' the sales table.
                        If NOS = False Then

                            '=============================================================================================================================================================================
                            '' ''ADDS TO SALES GRID METHOD
                            '' ''=============================================================================================================================================================================

                            Call OpenSalesGrid()
                            sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                            cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                            sqlConnection2.Open()
                            ' The arithmetic is the same as above, but the resulting price is
                            ' tax-inclusive. A unit price of 11.55 at quantity 10 with no markup
                            ' or discount gives 115.50, with the taxes already inside it.
                            QTY = (CDbl(array1(1)) * CDbl(Text7.Text))
                            markupAmt = (CSng((QTY * array1(7)) / 100))
                            itemDiscount = ((QTY + markupAmt) * tDiscnt) / 100

                            ' While ImgChk3 is visible, the line is stored with both rates at
                            ' zero.
                            If ImgChk3.Visible = True Then
                                array1(8) = 0
                                array1(10) = 0
                            End If

                            NOTEstr = FormatNumber(CSng(QTY + markupAmt - itemDiscount), Decimals1)
                            Dim cmd23 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (itemno,Description,supply,price,qty,itemid,tax,tax2,PrintTo) VALUES (@itemno,@Description,@supply,@price,@qty,@itemid,@tax,@tax2,@PrintTo)", sqlConnection2)
                            '=============================================================================================================================================================================

                            cmd23.Parameters.AddWithValue("@itemno", (k + 1))
                            cmd23.Parameters.AddWithValue("@Description", array1(0))
                            cmd23.Parameters.AddWithValue("@supply", array1(1))
                            ' Here price is stored directly as the rounded Single, NOTEstr.
                            cmd23.Parameters.AddWithValue("@price", NOTEstr)
                            cmd23.Parameters.AddWithValue("@qty", Text7.Text)
                            cmd23.Parameters.AddWithValue("@itemid", Trim(UCase(Text1.Text)))
                            cmd23.Parameters.AddWithValue("@tax", array1(8))
                            cmd23.Parameters.AddWithValue("@tax2", array1(10))
                            cmd23.Parameters.AddWithValue("@PrintTo", array1(11))

                            cmd23.ExecuteNonQuery()

                            ' Untaxed lines add to Text3. Taxed lines add to t44 and Text4, and
                            ' Text3 is left unformatted.
                            If (array1(8) = 0 And array1(10) = 0) Then
                                Text3.Text = FormatNumber(CDbl(Text3.Text) + NOTEstr, Decimals1)
                            Else
                                t44 = t44 + NOTEstr
                                Text4.Text = FormatNumber(t44, Decimals1)
                            End If

                            t3 = CSng(Text3.Text)
                            t4 = CSng(Text4.Text)
                            sqlConnection2.Close()

                            ' Taxes are again rebuilt from every row of the sales table, not
                            ' adjusted for the new line alone.
                            Call OpenSalesGrid()
                            sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                            cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                            Dim cmd233 As New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString, sqlConnection2)
                            sqlConnection2.Open()
                            Dim reader2 As SQLite.SQLiteDataReader = cmd2.ExecuteReader
                            Dim Record As Integer

                            Record = cmd233.ExecuteScalar
                            If Record > 0 Then
                                j = 0
                                Dim matched As Boolean = False
                                ReDim taxArray(Record - 1, 2)
                                ' The same (tax, tax2) grouping as above sums tax-inclusive prices
                                ' per rate pair.
                                Do While reader2.Read
                                    If j = 0 Then
                                        taxArray(0, 0) = reader2("tax")
                                        taxArray(0, 1) = reader2("tax2")
                                        taxArray(0, 2) = FormatNumber(reader2("price"), Decimals1)
                                        j = j + 1
                                    Else
                                        For i = j To 0 Step -1
                                            If Trim(reader2("tax")) = Trim(taxArray(i, 0)) And Trim(reader2("tax2")) = Trim(taxArray(i, 1)) Then
                                                taxArray(i, 2) = FormatNumber(taxArray(i, 2) + reader2("price"), Decimals1)
                                                matched = True
                                            End If
                                        Next
                                        If matched = True Then
                                            j = j - 1
                                        Else
                                            taxArray(j, 0) = reader2("tax")
                                            taxArray(j, 1) = reader2("tax2")
                                            taxArray(j, 2) = FormatNumber(reader2("price"), Decimals1)
                                        End If
                                        matched = False
                                        j = j + 1
                                    End If
                                Loop
                            End If
                            reader2.Close()
                            sqlConnection2.Close()
                            t22 = 0
                            t88 = 0
                            ' In this path the taxes are extracted from the tax-inclusive group
                            ' sums rather than added on top.
                            For i = 0 To j - 1
                                If TaxCodependent = True Then
                                    ' When TaxCodependent is True, the second tax applies to price
                                    ' plus first tax, so it is peeled off first. For 115.50 with
                                    ' rates 5 and 10: 115.50 / 1.10 = 105.00, so the second tax is
                                    ' 10.50.
                                    t88 = t88 + FormatNumber(taxArray(i, 2) - (taxArray(i, 2) / (1 + (taxArray(i, 1) / 100))), Decimals1)
                                    ' The first tax comes out of the remainder: 105.00 / 1.05 =
                                    ' 100.00, so it is 5.00.
                                    t22 = t22 + FormatNumber((taxArray(i, 2) / (1 + (taxArray(i, 1) / 100)) - (taxArray(i, 2) / (1 + (taxArray(i, 1) / 100)) / (1 + (taxArray(i, 0) / 100)))), Decimals1)
                                Else
                                    ' Otherwise both rates apply to the same base, found by
                                    ' dividing by one plus their sum. For 115.00 with rates 10 and
                                    ' 5, the base is 100.00, the first tax 10.00 and the second
                                    ' 5.00.
                                    t22 = t22 + FormatNumber((taxArray(i, 2) / (1 + ((CDbl(taxArray(i, 0)) + CDbl(taxArray(i, 1))) / 100)) * taxArray(i, 0) / 100), Decimals1)
                                    t88 = t88 + FormatNumber(((taxArray(i, 2) / (1 + ((CDbl(taxArray(i, 0)) + CDbl(taxArray(i, 1))) / 100)))) * taxArray(i, 1) / 100, Decimals1)
                                End If
                            Next

                            ' The extracted taxes are shown for information. t2 and t8 keep their
                            ' rounded values.
                            Text2.Text = FormatNumber(t22, Decimals1)
                            Text8.Text = FormatNumber(t88, Decimals1)
                            t2 = CSng(Text2.Text)
                            t8 = CSng(Text8.Text)

                            ' The grand total is just the two subtotals, because the taxes are
                            ' already inside the prices. Adding t2 and t8 would count them twice.
                            Text5.Text = FormatNumber(t3 + t4, Decimals1)
                            ' The pole display is updated as in the other path, unless PolePORT is
                            ' "none".
                            If LCase(Trim(PolePORT)) <> "none" Then
                                DescText = array1(0)
                                PriceText = FormatNumber(NOTEstr, Decimals1)
                                TotalText = "TOTAL:"
                                TotPriceText = Trim(Me.Label11.Text) & " " & Trim(Me.Text5.Text)
                                Pole_Clear_1()
                                Pole_Clear_2()
                                Pole_Item_Price_1()
                                Pole_Total_2()
                            End If
                            DataGridView1.Refresh()
                            ' The line counter advances only after an inserted line.
                            k = k + 1
                        End If

                    Else

                        ' An unknown item code is tried against the coupon table
                        ' case-insensitively.
                        Call OpenCoupons()
                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                        cmd2 = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(cpncode) = @cpncode", sqlConnection2)
                        cmd2.Parameters.AddWithValue("@cpncode", Trim(UCase(Text1.Text)))
                        sqlConnection2.Open()

                        reader = cmd2.ExecuteReader()
                        Do While reader.Read
                            ' This literal code is never taken as a coupon and falls through to
                            ' the add-item prompt.
                            If Not Trim(Text1.Text) = "123456789012" Then
                                cpnname = reader.Item("cpnname")
                                cpncd = reader.Item("cpncode")
                                PriceDscnt = reader.Item("pricedscnt")
                                PercDscnt = reader.Item("percentagedscnt")
                                ok = True
                            End If
                        Loop
                        reader.Close()
                        sqlConnection2.Close()

                        If ok = True Then
                            ' All restriction state is reset before this coupon's restrictions are
                            ' loaded and checked.
                            ClassRestrictions = False
                            DateRestrictions = False
                            DayRestrictions = False
                            ItemRestrictions = False
                            TimeRestrictions = False
                            ClassRestrictionCleared = False
                            DateRestrictionCleared = False
                            DayRestrictionCleared = False
                            ItemRestrictionCleared = False
                            TimeRestrictionCleared = False
                            ReDim ValidClass(0)
                            ReDim ValidDate(0)
                            ReDim ValidDay(0)
                            ReDim ValidItem(0)
                            ReDim ValidTime(0)
                            ReDim RungClass(0)
                            AffectedItem = Nothing
                            ' The restrictions are loaded before they are checked, and restricted
                            ' categories depend on those calls to be marked cleared.
                            GetCouponRestrictions(cpnname)
                            CheckCouponRestrictions()
                            If ClassRestrictions = False Then
                                ClassRestrictionCleared = True
                            End If
                            If DayRestrictions = False Then
                                DayRestrictionCleared = True
                            End If
                            If ItemRestrictions = False Then
                                ItemRestrictionCleared = True
                            End If
                            If TimeRestrictions = False Then
                                TimeRestrictionCleared = True
                            End If
                            If DateRestrictions = False Then
                                DateRestrictionCleared = True
                            End If
                            ' The checks run in the order class, date, day, item, time, and the
                            ' first failure's message is shown.
                            If ClassRestrictionCleared = True Then
                                If DateRestrictionCleared = True Then
                                    If DayRestrictionCleared = True Then
                                        If ItemRestrictionCleared = True Then
                                            If TimeRestrictionCleared = True Then
                                                ' A nonzero fixed amount is made negative and
                                                ' becomes the pseudo-item's price.
                                                If Not PriceDscnt = 0 Then
                                                    If PriceDscnt > 0 Then
                                                        PriceDscnt = PriceDscnt * -1
                                                    End If
                                                    ' The coupon pseudo-item is upserted in inventory
                                                    ' with dtq = 1 and class q3.
                                                    Call OpenInventory()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    sqlConnection2.Open()
                                                    Dim cmd26 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplyprice = @supplyprice, itemdescription = @itemdescription, datesupplied = @datesupplied WHERE itemid = @itemid", sqlConnection2)
                                                    cmd26.Parameters.AddWithValue("@supplyprice", CDbl(FormatNumber(PriceDscnt, Decimals1)))
                                                    cmd26.Parameters.AddWithValue("@itemdescription", "Coupon#: " & cpncd)
                                                    cmd26.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                                                    cmd26.Parameters.AddWithValue("@itemid", q2)
                                                    Dim RecNum As Integer
                                                    RecNum = cmd26.ExecuteNonQuery()
                                                    If RecNum > 0 Then
                                                        found = True
                                                    End If
                                                    If found = False Then
                                                        Dim cmd27 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (ItemID,itemdescription,supplyprice,datesupplied,Class,dtq) VALUES (@ItemID,@itemdescription,@supplyprice,@datesupplied,@Class,@dtq)", sqlConnection2)
                                                        cmd27.Parameters.AddWithValue("@ItemID", q2)
                                                        cmd27.Parameters.AddWithValue("@itemdescription", "Coupon#: " & cpncd)
                                                        cmd27.Parameters.AddWithValue("@supplyprice", CDbl(FormatNumber(PriceDscnt, Decimals1)))
                                                        cmd27.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                                                        cmd27.Parameters.AddWithValue("@Class", q3)
                                                        cmd27.Parameters.AddWithValue("@dtq", 1)
                                                        cmd27.ExecuteNonQuery()
                                                    End If
                                                    sqlConnection2.Close()

                                                    ' The COUPONS class is given zero rates, so the
                                                    ' coupon line counts as untaxed.
                                                    Call OpenMarkup()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    sqlConnection2.Open()
                                                    Dim cmd28 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2=@tax2 WHERE Class = @Class", sqlConnection2)
                                                    cmd28.Parameters.AddWithValue("@tax", 0)
                                                    cmd28.Parameters.AddWithValue("@tax2", 0)
                                                    cmd28.Parameters.AddWithValue("@Class", q3)
                                                    RecNum = cmd28.ExecuteNonQuery()
                                                    If RecNum > 0 Then
                                                        found2 = True
                                                    End If
                                                    If found2 = False Then
                                                        Dim cmd29 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (tax,tax2,Class) VALUES (@tax,@tax2,@Class)", sqlConnection2)
                                                        cmd29.Parameters.AddWithValue("@tax", 0)
                                                        cmd29.Parameters.AddWithValue("@tax2", 0)
                                                        cmd29.Parameters.AddWithValue("@Class", q3)
                                                        cmd29.ExecuteNonQuery()
                                                    End If
                                                    sqlConnection2.Close()

                                                    ' The "NONE" supplier row is upserted with
                                                    ' placeholder values.
                                                    Call OpenSupplier()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    sqlConnection2.Open()
                                                    Dim cmd30 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", sqlConnection2)
                                                    cmd30.Parameters.AddWithValue("@supplierweb", "none")
                                                    cmd30.Parameters.AddWithValue("@supplierservice", "none")
                                                    cmd30.Parameters.AddWithValue("@Comments", "none")
                                                    cmd30.Parameters.AddWithValue("@supplierid", "NONE")
                                                    cmd30.Parameters.AddWithValue("@supplierweb2", "none")
                                                    cmd30.Parameters.AddWithValue("@supplierservice2", "none")
                                                    cmd30.Parameters.AddWithValue("@Comments2", "none")
                                                    RecNum = cmd30.ExecuteNonQuery()
                                                    If RecNum > 0 Then
                                                        found3 = True
                                                        found4 = True
                                                    End If
                                                    If found3 = False Then
                                                        Dim cmd301 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (supplierweb, supplierservice, Comments, supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", sqlConnection2)
                                                        cmd301.Parameters.AddWithValue("@supplierweb", "none")
                                                        cmd301.Parameters.AddWithValue("@supplierservice", "none")
                                                        cmd301.Parameters.AddWithValue("@Comments", "none")
                                                        cmd301.Parameters.AddWithValue("@supplierid", "NONE")
                                                        cmd301.ExecuteNonQuery()
                                                    End If
                                                    sqlConnection2.Close()

                                                    ' The replayed Enter on the pseudo-item ID rings up
                                                    ' the coupon, at the current Text7 quantity, through
                                                    ' the item path.
                                                    AutoComplete = False
                                                    Text1.Text = q2
                                                    Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))
                                                    If AutoCompleteSetting = True Then AutoComplete = True

                                                    ' The pseudo-item is reset to price 0 and the
                                                    ' placeholder text after the ring-up.
                                                    Call OpenInventory()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    sqlConnection2.Open()
                                                    Dim cmd31 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplyprice = @supplyprice, itemdescription = @itemdescription WHERE itemid = @itemid", sqlConnection2)
                                                    cmd31.Parameters.AddWithValue("@supplyprice", 0)
                                                    cmd31.Parameters.AddWithValue("@itemdescription", "Coupon needs to be Scanned!")
                                                    cmd31.Parameters.AddWithValue("@itemid", q2)
                                                    cmd31.ExecuteNonQuery()
                                                    sqlConnection2.Close()
                                                Else
                                                    ' A percentage coupon needs at least one row in the
                                                    ' sales table.
                                                    Call OpenSalesGrid()
                                                    sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                    cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                                                    sqlConnection2.Open()
                                                    reader = cmd2.ExecuteReader
                                                    dt = New DataTable(TableString)
                                                    dt.Load(reader)
                                                    BindingSource1.DataSource = dt
                                                    view = BindingSource1.Current
                                                    If Me.BindingSource1.Count > 0 Then
                                                        NoSaleItems = False
                                                    Else
                                                        NoSaleItems = True
                                                    End If
                                                    reader.Close()
                                                    sqlConnection2.Close()

                                                    If NoSaleItems = False Then
                                                        Call OpenInventory()
                                                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                        sqlConnection2.Open()
                                                        'Get Subtotal here
                                                        If AffectedItem Is Nothing Then
                                                            ' Here Text5 is the tax-inclusive sum t3 + t4, so
                                                            ' subtracting both extracted taxes leaves the net
                                                            ' base. With 115.50 - 10.50 - 5.00 that base is
                                                            ' 100.00.
                                                            currentSubtotal = FormatNumber(Text5.Text - Text8.Text - Text2.Text, Decimals1)
                                                        Else
                                                            ' Otherwise the Price cells of the grid rows listed
                                                            ' in AffectedItem are summed; those prices are
                                                            ' tax-inclusive.
                                                            For itemIndex = 0 To UBound(AffectedItem)
                                                                x = AffectedItem(itemIndex)
                                                                currentSubtotal = currentSubtotal + DataGridView1.Item("price", x).Value
                                                            Next
                                                        End If

                                                        Dim cmd26 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplyprice = @supplyprice, itemdescription = @itemdescription, datesupplied = @datesupplied WHERE itemid = @itemid", sqlConnection2)
                                                        ' The rounded percentage of the base, negated,
                                                        ' becomes the pseudo-item's unit price: 100.00 at 10
                                                        ' percent gives -10.00.
                                                        cmd26.Parameters.AddWithValue("@supplyprice", FormatNumber(currentSubtotal * PercDscnt / 100, Decimals1) * -1)
                                                        cmd26.Parameters.AddWithValue("@itemdescription", "-" & FormatNumber(PercDscnt, Decimals1) & "% Discount, Coupon#: " & cpncd)
                                                        cmd26.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                                                        cmd26.Parameters.AddWithValue("@itemid", q2)
                                                        Dim RecNum As Integer
                                                        RecNum = cmd26.ExecuteNonQuery()
                                                        If RecNum > 0 Then
                                                            found = True
                                                        End If
                                                        If found = False Then
                                                            Dim cmd27 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (itemid, itemdescription, supplyprice, datesupplied, Class, dtq) VALUES (@itemid, @itemdescription, @supplyprice, @datesupplied, @Class, @dtq)", sqlConnection2)
                                                            cmd27.Parameters.AddWithValue("@itemid", q2)
                                                            cmd27.Parameters.AddWithValue("@itemdescription", "-" & FormatNumber(PercDscnt, Decimals1) & "% Discount, Coupon#: " & cpncd)
                                                            cmd27.Parameters.AddWithValue("@supplyprice", FormatNumber(currentSubtotal * PercDscnt / 100, Decimals1) * -1)
                                                            cmd27.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                                                            cmd27.Parameters.AddWithValue("@Class", q3)
                                                            cmd27.Parameters.AddWithValue("@dtq", 1)
                                                            cmd27.ExecuteNonQuery()
                                                        End If
                                                        sqlConnection2.Close()

                                                        Call OpenMarkup()
                                                        ' The COUPONS Markup row is upserted with both rates
                                                        ' at zero.
                                                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                        sqlConnection2.Open()
                                                        Dim cmd28 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2 = @tax2 WHERE Class = @Class", sqlConnection2)
                                                        cmd28.Parameters.AddWithValue("@tax", 0)
                                                        cmd28.Parameters.AddWithValue("@tax2", 0)
                                                        cmd28.Parameters.AddWithValue("@Class", q3)
                                                        RecNum = cmd28.ExecuteNonQuery()
                                                        If RecNum > 0 Then
                                                            found2 = True
                                                        End If
                                                        If found2 = False Then
                                                            Dim cmd29 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (Class, tax, tax2) VALUES (@Class, @tax, @tax2)", sqlConnection2)
                                                            cmd29.Parameters.AddWithValue("@Class", q3)
                                                            cmd29.Parameters.AddWithValue("@tax", 0)
                                                            cmd29.Parameters.AddWithValue("@tax2", 0)
                                                            cmd29.ExecuteNonQuery()
                                                        End If
                                                        sqlConnection2.Close()

                                                        ' The "NONE" supplier row is upserted; its insert
                                                        ' sets only supplierid.
                                                        Call OpenSupplier()
                                                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                        sqlConnection2.Open()
                                                        Dim cmd30 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", sqlConnection2)
                                                        cmd30.Parameters.AddWithValue("@supplierweb", "none")
                                                        cmd30.Parameters.AddWithValue("@supplierservice", "none")
                                                        cmd30.Parameters.AddWithValue("@Comments", "none")
                                                        cmd30.Parameters.AddWithValue("@supplierid", "NONE")
                                                        cmd30.Parameters.AddWithValue("@supplierweb2", "none")
                                                        cmd30.Parameters.AddWithValue("@supplierservice2", "none")
                                                        cmd30.Parameters.AddWithValue("@Comments2", "none")
                                                        RecNum = cmd30.ExecuteNonQuery()
                                                        If RecNum > 0 Then
                                                            found3 = True
                                                            found4 = True
                                                        End If
                                                        If found3 = False Then
                                                            Dim cmd301 As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (supplierid) VALUES (@supplierid)", sqlConnection2)
                                                            cmd301.Parameters.AddWithValue("@supplierid", "NONE")
                                                            cmd301.ExecuteNonQuery()
                                                        End If
                                                        sqlConnection2.Close()

                                                        ' The percentage coupon line is rung up through a
                                                        ' replayed Enter on the pseudo-item ID.
                                                        AutoComplete = False
                                                        Text1.Text = q2
                                                        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))
                                                        If AutoCompleteSetting = True Then AutoComplete = True

                                                        ' The pseudo-item is reset to price 0 and the
                                                        ' placeholder text once the discount line is in.
                                                        Call OpenInventory()
                                                        sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                                        cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                                                        sqlConnection2.Open()
                                                        reader = cmd2.ExecuteReader
                                                        dt = New DataTable(TableString)
                                                        dt.Load(reader)
                                                        BindingSource1.DataSource = dt
                                                        view = BindingSource1.Current
                                                        Dim cmd261 As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplyprice = @supplyprice, itemdescription = @itemdescription WHERE itemid = @itemid", sqlConnection2)
                                                        cmd261.Parameters.AddWithValue("@supplyprice", 0)
                                                        cmd261.Parameters.AddWithValue("@itemdescription", "Coupon needs to be Scanned!")
                                                        cmd261.Parameters.AddWithValue("@itemid", q2)
                                                        cmd261.ExecuteNonQuery()
                                                        reader.Close()
                                                        sqlConnection2.Close()
                                                    Else
                                                        ' This message shows when a valid percentage coupon
                                                        ' meets an empty ticket.
                                                        MsgBox(Trim(Text1.Text) & " is a coupon number. The sales ticket is empty, there are no products/services entered to discount!", MsgBoxStyle.Critical, "Error")
                                                    End If
                                                End If
                                            Else
                                                MsgBox("This coupon cannot be used in this instance because of time restrictions!", MsgBoxStyle.Critical, "Error")
                                            End If
                                        Else
                                            MsgBox("This coupon cannot be used in this instance. The coupon requires certain item(s) to be rung up in order to use it!", MsgBoxStyle.Critical, "Error")
                                        End If
                                    Else
                                        MsgBox("This coupon cannot be used in this instance because of " & Chr(34) & "day of week" & Chr(34) & " restrictions!", MsgBoxStyle.Critical, "Error")
                                    End If
                                Else
                                    MsgBox("This coupon cannot be used in this instance because of date restrictions!", MsgBoxStyle.Critical, "Error")
                                End If
                            Else
                                MsgBox("This coupon cannot be used in this instance. The coupon requires certain item(s) that belong to certain class(es) to be rung up in order to use it!", MsgBoxStyle.Critical, "Error")
                            End If
                        Else
                            ' For an unknown code, the operator may add it as a new item if the
                            ' login is authorized.
                            Dim yesno As String = msgboxYN(q1, "Yes", "No", False)
                            If yesno = "vbYes" Then

                                Call OpenEmployee()
                                result = False
                                sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                ' This check passes for an employee whose EmpPass equals LogIn and
                                ' whose pass10 flag is 1.
                                cmd2 = New SQLite.SQLiteCommand("SELECT * FROM Employee WHERE EmpPass =@EmpPass and pass10 = @pass10", sqlConnection2)
                                cmd2.Parameters.AddWithValue("@EmpPass", LogIn)
                                cmd2.Parameters.AddWithValue("@pass10", 1)
                                sqlConnection2.Open()
                                reader = cmd2.ExecuteReader()
                                dt = New DataTable(TableString)
                                dt.Load(reader)
                                BindingSource1.DataSource = dt
                                view = BindingSource1.Current

                                If Me.BindingSource1.Count > 0 Then
                                    result = True
                                End If
                                reader.Close()
                                sqlConnection2.Close()

                                Call OpenSetupNT()
                                sqlConnection2 = New SQLite.SQLiteConnection(SQLConnectionString)
                                cmd2 = New SQLite.SQLiteCommand(SqlCommandString, sqlConnection2)
                                sqlConnection2.Open()
                                reader = cmd2.ExecuteReader()
                                dt = New DataTable(TableString)
                                dt.Load(reader)
                                BindingSource1.DataSource = dt
                                view = BindingSource1.Current
                                ' The manager password in the first SetupNT row also authorizes
                                ' adding the item.
                                If view.Row("managerpass") = LogIn Then result = True
                                reader.Close()
                                sqlConnection2.Close()

                                If result = True Then
                                    ' ''=============================================================================================================================================================================

                                    AutoComplete = False
                                    ' The code is handed to Form2 before the tail below clears
                                    ' Text1, and focus goes to Form2.Text2.
                                    Form2.Text1.Text = Me.Text1.Text
                                    Form2.Show()
                                    Form2.Activate()
                                    Form2.Text2.Focus()
                                    If AutoCompleteSetting = True Then AutoComplete = True
                                Else
                                    MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
                                End If
                            End If
                        End If
                    End If
                    '=============
                    '============== END
                End If

                ' Every Enter ends here, including each recursive coupon ring-up: the item box is
                ' cleared and the quantity goes back to 1 for the next scan.
                ok = False
                Text1.Text = ""
                Text7.Text = "1"
                ' RefreshDataGridView runs after every Enter, whether or not a line was added, so
                ' the grid reflects any change made above.
                Call RefreshDataGridView()
                If DataGridView1.RowCount > 0 Or DataGridView1.SelectedRows.Count > 0 Then
                    ' The current cell moves to the first cell of the last row so the newest line
                    ' is selected. Rows(RowCount - 1) needs at least one row to exist.
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(0)
                End If
            End If
            '============ End: After pressing the ENTER KEY, Add to DATA GRID ==================================

        ElseIf Not IsNumeric(Text7.Text) Or Trim(Text7.Text) = "" Or Strings.Left(Trim(Text7.Text), 1) = "-" Then
            ' This warning appears for quantities such as "", "abc" or "-1". Because it sits in
            ' KeyPress, every key typed into the item box repeats it until the quantity is
            ' corrected.
            MsgBox("Make sure the quantity field has a positive numeric value entered!" & Chr(13) & "If using a Barcode scaner, make sure the cursor is in the " & Chr(34) & "Item #:" & Chr(34) & " field before scanning!", MsgBoxStyle.Critical, "Restaurant Maid")
        End If

        ' The key code is written back unchanged. Handled is set only for code 0, which would
        ' suppress the character.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The percentage that the automated sale SaleName (an item's Inventory.AutomatedSale) takes
    ''' off the line being rung, or 0. The sale is on when each of its date, time and day tables
    ''' that holds rows for it has one that fits now, read as the Sales screen writes them: dates
    ''' and times as "from - to", days as the weekday's name. Then its GetPercentageOff goes to the
    ''' line that follows BuyQty lines of its items already on the ticket: every line for BuyQty 0
    ''' (each item X % off), every second one for BuyQty 1.
    ''' </summary>
    Private Function AutomatedSaleDiscount(ByVal SaleName As String) As Single
        Dim BuyQty As Single
        Dim PercentOff As Single
        Dim Fits As Boolean
        Dim Ticket As New List(Of String)
        Dim Lines As Integer

        Call OpenAutomatedSales()
        Dim con As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SaleName = @SaleName", con)
        cmd.Parameters.AddWithValue("@SaleName", SaleName)
        con.Open()
        Dim readr As SQLite.SQLiteDataReader = cmd.ExecuteReader
        Dim OnNow As Boolean = readr.Read
        If OnNow Then
            BuyQty = readr("BuyQty")
            PercentOff = readr("GetPercentageOff")
        End If
        readr.Close()

        For Each Part As String In {"Date", "Time", "Day"}
            ' An item with no sale (or one not on) needs no further lookups.
            If Not OnNow Then Exit For
            cmd.CommandText = "SELECT * FROM AutomatedSales" & Part & " WHERE SaleName = @SaleName"
            readr = cmd.ExecuteReader
            Fits = Not readr.HasRows
            Do While readr.Read
                Dim Span As String() = Split(readr("Sale" & Part), " - ")
                If Part = "Day" Then
                    Fits = Fits Or Span(0) = Today.DayOfWeek.ToString
                Else
                    ' A time-only string through CDate gets the same date part as TimeOfDay.
                    Dim NowIs As Date = If(Part = "Date", Today, TimeOfDay)
                    Fits = Fits Or (CDate(Span(0)) <= NowIs And NowIs <= CDate(Span(1)))
                End If
            Loop
            readr.Close()
            OnNow = OnNow And Fits
        Next
        con.Close()

        If OnNow Then
            ' The ticket's lines are in this station's RM.db3, which may not be the inventory's file.
            Call OpenSalesGrid()
            Dim con2 As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim cmd2 As New SQLite.SQLiteCommand(SqlCommandString, con2)
            con2.Open()
            readr = cmd2.ExecuteReader
            Do While readr.Read
                Ticket.Add(readr("itemid").ToString)
            Loop
            readr.Close()
            con2.Close()
        End If

        ' Inventory is opened last, as the ring-up goes on with the TableString it leaves.
        Call OpenInventory()
        If OnNow Then
            cmd.CommandText = "SELECT ItemID FROM " & TableString & " WHERE AutomatedSale = @SaleName"
            con.Open()
            readr = cmd.ExecuteReader
            Do While readr.Read
                Lines = Lines + Ticket.FindAll(Function(t) t = readr("ItemID").ToString).Count
            Loop
            readr.Close()
            con.Close()
        End If
        If OnNow AndAlso Lines Mod (BuyQty + 1) = BuyQty Then Return PercentOff
        Return 0
    End Function
#End Region

    ''' <summary>
    ''' Delete does not raise KeyPress, so it turns completion off here in a non-empty completing
    ''' field.
    ''' </summary>
    Private Sub Completing_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text1.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete And Trim(CType(eventSender, Control).Text) <> "" Then
            AutoComplete = False
        End If
    End Sub

End Class
