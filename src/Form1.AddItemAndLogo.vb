Imports System.Data.OleDb
Imports System.IO.File
Imports System.Net.Mail
Imports Excel = Microsoft.Office.Interop.Excel
Imports excep = System.Net.Mail
Imports Newtonsoft.Json
Imports System.Data.SQLite
Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When Text1 is empty nothing is looked up or inserted, and only the grid refresh at the end
    ''' runs.
    ''' </summary>
    Public Sub pttr()
        ' dscnt is applied as a percentage taken off the marked-up line price.
        Dim no As Single = dscnt
        Dim vatm As Single
        If Text1.Text <> "" Then
            Dim newitem As Boolean = False
            ' The two branches differ in how price and tax relate. Here tax is charged on top of
            ' the stored price; in the other branch the stored price already contains the tax,
            ' which is backed out when the totals are built.
            If PostTaxInsertion Then
                OpenInventory()
                Dim cn As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
                Dim cmd As New SQLiteCommand("SELECT * FROM Inventory WHERE ItemID = @Text1", cn)
                cmd.Parameters.AddWithValue("@Text1", Trim(UCase(Text1.Text)))
                cn.Open()
                Dim reader As SQLiteDataReader = cmd.ExecuteReader()
                ' Only the first matching inventory row is used, because the loop exits after one
                ' read. newitem stays False when the code matches nothing, and then no row is
                ' inserted.
                While reader.Read()
                    array1(0) = reader("itemdescription").ToString
                    ' A zero supply price is replaced by 0.0001, so the price arithmetic below
                    ' always starts from a nonzero cost.
                    If reader("supplyprice").ToString <> 0 Then array1(1) = reader("supplyprice").ToString Else array1(1) = 0.0001
                    array1(2) = reader("Class").ToString
                    array1(4) = reader("stock").ToString
                    array1(7) = reader("markup").ToString
                    ' Image8 shows the image at logo only when logo is not "none" and the file
                    ' exists; otherwise it is hidden.
                    If logo <> "none" Then
                        If FExists(logo) Then Image8.Visible = True : LoadLogoImage() Else Image8.Visible = False
                    Else
                        Image8.Visible = False
                    End If
                    array1(5) = reader("supplierid").ToString
                    newitem = True
                    Exit While
                End While
                reader.Close()
                cn.Close()
                If newitem Then
                    OpenMarkup()
                    cn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand("SELECT * FROM Markup WHERE Class = @Class", cn)
                    ' The item's Class picks its row in Markup, which supplies the two tax rates.
                    ' This loop does not exit early, so when several rows match, the last one's
                    ' rates are kept.
                    cmd.Parameters.AddWithValue("@Class", Trim(UCase(array1(2))))
                    cn.Open()
                    reader = cmd.ExecuteReader()
                    While reader.Read()
                        array1(8) = reader("tax").ToString
                        array1(10) = reader("tax2").ToString
                    End While
                    reader.Close()
                    cn.Close()
                    OpenSalesGrid()
                    cn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand(SqlCommandString, cn)
                    ' Worked example: a supply price of 2.00 with Text7 at 3 gives pprice1 = 6.00.
                    ' A markup of 25 gives pprice2 = 1.50, and a dscnt of 10 gives vatm = 0.75, so
                    ' the stored price is 6.75, rounded to Decimals1 places.
                    Dim pprice1 As Single = array1(1) * Text7.Text
                    Dim pprice2 As Single = array1(7) * pprice1 / 100

                    vatm = (pprice1 + pprice2) * no / 100
                    cn.Open()
                    ' When ImgChk3 is visible, both rates are forced to zero before the insert, so
                    ' the line is stored without tax and counted in the untaxed total Text3.
                    If ImgChk3.Visible = True Then array1(8) = 0 : array1(10) = 0
                    Dim insertIntoSales As New SQLiteCommand("INSERT INTO " & TableString & " (itemno,Description,price,qty,itemid,tax,tax2) VALUES (@itemno,@Description,@price,@qty,@itemid,@tax,@tax2)", cn)
                    ' price already includes the quantity, so each row holds a line total rather
                    ' than a unit price, and qty is stored as typed in Text7.
                    insertIntoSales.Parameters.AddWithValue("@itemno", k + 1)
                    insertIntoSales.Parameters.AddWithValue("@Description", array1(0))
                    insertIntoSales.Parameters.AddWithValue("@price", CDbl(FormatNumber(pprice1 + pprice2 - vatm, Decimals1)))
                    insertIntoSales.Parameters.AddWithValue("@qty", Text7.Text)
                    insertIntoSales.Parameters.AddWithValue("@itemid", Trim(UCase(Text1.Text)))
                    insertIntoSales.Parameters.AddWithValue("@tax", array1(8))
                    insertIntoSales.Parameters.AddWithValue("@tax2", array1(10))
                    insertIntoSales.ExecuteNonQuery()


                    Dim LinePrice As Single = FormatNumber(pprice1 + pprice2 - vatm, Decimals1)
                    ' Lines with both rates at zero are added to Text3, whose current text is read
                    ' back first. Any taxed line is added to t44 and shown in Text4.
                    If array1(8) = 0 And array1(10) = 0 Then
                        Text3.Text = FormatNumber(Text3.Text + LinePrice, Decimals1)
                    Else
                        t44 = t44 + LinePrice
                        Text4.Text = FormatNumber(t44, Decimals1)
                        Text3.Text = FormatNumber(Text3.Text, Decimals1)
                    End If

                    t3 = Text3.Text
                    t4 = Text4.Text
                    cn.Close()

                    Dim count As Integer

                    OpenSalesGrid()
                    cn = New SQLiteConnection(SQLConnectionString)
                    ' The row count only sizes toarx, as the largest possible number of distinct
                    ' rate pairs.
                    cmd = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString, cn)
                    cn.Open()
                    count = cmd.ExecuteScalar
                    cn.Close()

                    cn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand(SqlCommandString, cn)
                    cn.Open()

                    reader = cmd.ExecuteReader()

                    Dim toarx(,) As String
                    Dim jj, j As Short

                    ' toarx gathers one row for each distinct tax and tax2 pair, with column 2
                    ' holding the summed prices of every sales line with that pair; jj counts the
                    ' pairs filled so far. Example: lines (16,0,10), (16,0,5) and (0,0,3) become
                    ' (16,0,15) and (0,0,3), and jj ends at 2.
                    If count > 0 Then
                        jj = 0 : newitem = False
                        ReDim toarx(0 To count - 1, 0 To 2)
                        While reader.Read()
                            If jj = 0 Then
                                toarx(0, 0) = reader("tax").ToString
                                toarx(0, 1) = reader("tax2").ToString
                                toarx(0, 2) = FormatNumber(reader("price").ToString, Decimals1)
                                jj = jj + 1
                            Else
                                ' Rates are compared as trimmed text, so values such as "16" and
                                ' "16.0" count as different pairs.
                                For j = jj To 0 Step -1
                                    If Trim(reader("tax").ToString) = Trim(toarx(j, 0)) And Trim(reader("tax2").ToString) = Trim(toarx(j, 1)) Then
                                        toarx(j, 2) = FormatNumber((CDbl(toarx(j, 2))) + reader("price").ToString, Decimals1)
                                        newitem = True
                                    End If
                                Next
                                ' On a match, jj is lowered here and raised again below, which
                                ' leaves it unchanged. With no match, the row starts a new pair in
                                ' slot jj.
                                If newitem Then jj = jj - 1 Else toarx(jj, 0) = reader("tax").ToString : toarx(jj, 1) = reader("tax2").ToString : toarx(jj, 2) = FormatNumber(reader("price").ToString, Decimals1)
                                newitem = False
                                jj = jj + 1

                            End If
                        End While

                    End If
                    reader.Close()
                    cn.Close()
                    t22 = 0 : t88 = 0
                    ' Tax is added on top for each pair. A pair (16,0) with 15 in prices gives 15
                    ' * 16 / 100 = 2.40 toward t22 and nothing toward t88. Each pair's figure is
                    ' rounded before it is summed.
                    For j = 0 To jj - 1
                        t22 = t22 + FormatNumber(toarx(j, 2) * toarx(j, 0) / 100, Decimals1)
                        t88 = t88 + FormatNumber(toarx(j, 2) * toarx(j, 1) / 100, Decimals1)
                    Next

                    Text2.Text = FormatNumber(t22, Decimals1)
                    Text8.Text = FormatNumber(t88, Decimals1)

                    t2 = Text2.Text
                    t8 = Text8.Text

                    ' The grand total adds both taxes to the untaxed and taxed sums, because the
                    ' stored prices in this branch exclude tax.
                    Text5.Text = FormatNumber(t2 + t3 + t4 + t8, Decimals1)

                    DataGridView1.Refresh()
                    k = k + 1

                End If
            Else
                OpenInventory()
                Dim cn As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
                Dim cmd As New SQLiteCommand("SELECT * FROM Inventory WHERE ItemID = @Text1", cn)
                cmd.Parameters.AddWithValue("@Text1", Trim(UCase(Text1.Text)))
                cn.Open()
                Dim reader As SQLiteDataReader = cmd.ExecuteReader()
                While reader.Read()
                    array1(0) = reader("itemdescription").ToString
                    If reader("supplyprice").ToString <> 0 Then array1(1) = reader("supplyprice").ToString Else array1(1) = 0.0001
                    array1(2) = reader("Class").ToString
                    array1(4) = reader("stock").ToString

                    array1(7) = reader("markup").ToString
                    If logo <> "none" And FExists(logo) Then Image8.Visible = True : LoadLogoImage() Else Image8.Visible = False
                    array1(5) = reader("supplierid").ToString
                    newitem = True
                    Exit While
                End While
                reader.Close()
                cn.Close()
                If newitem Then
                    OpenMarkup()
                    cn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand("SELECT * FROM Markup WHERE Class = @Class", cn)
                    cmd.Parameters.AddWithValue("@Class", Trim(UCase(array1(2))))
                    cn.Open()
                    reader = cmd.ExecuteReader()
                    ' Unlike the other branch, this loop stops at the first matching Markup row,
                    ' so that row's rates are the ones used.
                    While reader.Read()
                        array1(8) = reader("tax").ToString
                        array1(10) = reader("tax2").ToString
                        Exit While

                    End While
                    reader.Close()
                    cn.Close()
                    OpenSalesGrid()
                    cn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand(SqlCommandString, cn)
                    Dim pprice1 As Single = array1(1) * Text7.Text
                    Dim pprice2 As Single = array1(7) * pprice1 / 100

                    vatm = (pprice1 + pprice2) * no / 100
                    cn.Open()
                    ' The price is computed and rounded once as LinePrice, and that same rounded
                    ' value is both inserted and added to the running totals.
                    Dim LinePrice As Single = FormatNumber(pprice1 + pprice2 - vatm, Decimals1)
                    If ImgChk3.Visible = True Then array1(8) = 0 : array1(10) = 0
                    Dim insertIntoSales As New SQLiteCommand("INSERT INTO " & TableString & " (itemno,Description,price,qty,itemid,tax,tax2) VALUES (@itemno,@Description,@price,@qty,@itemid,@tax,@tax2)", cn)
                    insertIntoSales.Parameters.AddWithValue("@itemno", k + 1)
                    insertIntoSales.Parameters.AddWithValue("@Description", array1(0))
                    insertIntoSales.Parameters.AddWithValue("@price", LinePrice)
                    insertIntoSales.Parameters.AddWithValue("@qty", Text7.Text)
                    insertIntoSales.Parameters.AddWithValue("@itemid", Trim(UCase(Text1.Text)))
                    insertIntoSales.Parameters.AddWithValue("@tax", array1(8))
                    insertIntoSales.Parameters.AddWithValue("@tax2", array1(10))
                    insertIntoSales.ExecuteNonQuery()


                    If array1(8) = 0 And array1(10) = 0 Then
                        Text3.Text = FormatNumber(Text3.Text + LinePrice, Decimals1)
                    Else
                        Text3.Text = FormatNumber(Text3.Text, Decimals1)
                        t44 = t44 + LinePrice
                        Text4.Text = FormatNumber(t44, Decimals1)
                    End If

                    t3 = Text3.Text
                    t4 = Text4.Text

                    cn.Close()

                    Dim count As Integer
                    OpenSalesGrid()
                    cn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString, cn)
                    cn.Open()
                    count = cmd.ExecuteScalar
                    cn.Close()

                    cn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand(SqlCommandString, cn)
                    cn.Open()

                    reader = cmd.ExecuteReader()

                    Dim toarx(,) As String
                    Dim jj, j As Short

                    If count > 0 Then
                        jj = 0 : newitem = False
                        ReDim toarx(0 To count - 1, 0 To 2)
                        While reader.Read()
                            If jj = 0 Then
                                toarx(0, 0) = reader("tax").ToString
                                toarx(0, 1) = reader("tax2").ToString
                                toarx(0, 2) = FormatNumber(reader("price").ToString, Decimals1)
                                jj = jj + 1
                            Else
                                For j = jj To 0 Step -1
                                    If Trim(reader("tax").ToString) = Trim(toarx(j, 0)) And Trim(reader("tax2").ToString) = Trim(toarx(j, 1)) Then
                                        toarx(j, 2) = FormatNumber((CDbl(toarx(j, 2))) + reader("price").ToString, Decimals1)
                                        newitem = True
                                    End If
                                Next
                                If newitem Then jj = jj - 1 Else toarx(jj, 0) = reader("tax").ToString : toarx(jj, 1) = reader("tax2").ToString : toarx(jj, 2) = FormatNumber(reader("price").ToString, Decimals1)
                                newitem = False
                                jj = jj + 1
                            End If
                        End While

                    End If
                    reader.Close()
                    cn.Close()
                    t22 = 0 : t88 = 0
                    For j = 0 To jj - 1
                        ' In this branch each stored price is taken to already contain its tax, so
                        ' the tax is backed out of the price rather than added to it.
                        If TaxCodependent Then 'and tax2
                            ' With TaxCodependent, tax2 is taken as applied on top of a price that
                            ' already includes tax. For example, 121 at rates 10 and 10 gives t88
                            ' = 121 - 121 / 1.1 = 11, and the remaining 110 gives t22 = 110 - 110
                            ' / 1.1 = 10.
                            t88 = t88 + FormatNumber((toarx(j, 2) - toarx(j, 2) / (1 + toarx(j, 1) / 100)), Decimals1)
                            t22 = t22 + FormatNumber((toarx(j, 2) / (1 + toarx(j, 1) / 100) - toarx(j, 2) / (1 + toarx(j, 1) / 100) / (1 + toarx(j, 0) / 100)), Decimals1)
                        Else

                            ' Otherwise both rates apply to the same base. For example, 116 at
                            ' rates 16 and 0 gives a base of 116 / 1.16 = 100, so t22 gains 16 and
                            ' t88 gains 0.
                            t22 = t22 + FormatNumber((toarx(j, 2) / (1 + (CDbl(toarx(j, 0)) + toarx(j, 1)) / 100)) * (toarx(j, 0)) / 100, Decimals1)
                            t88 = t88 + FormatNumber((toarx(j, 2) / (1 + (CDbl(toarx(j, 0)) + toarx(j, 1)) / 100)) * (toarx(j, 1)) / 100, Decimals1)
                        End If
                    Next

                    Text2.Text = FormatNumber(t22, Decimals1)
                    Text8.Text = FormatNumber(t88, Decimals1)
                    t2 = Text2.Text
                    t8 = Text8.Text

                    ' The grand total is only the untaxed and taxed sums, since the taxes shown in
                    ' Text2 and Text8 are already contained in those prices.
                    Text5.Text = FormatNumber(t3 + t4, Decimals1)

                    DataGridView1.Refresh()
                    k = k + 1

                End If
            End If
            newitem = False
            ' Text1 is cleared and Text7 is reset to "1" after every non-empty entry, even when
            ' the lookup found no item.
            Text1.Text = "" : Text7.Text = "1"
        End If
        ' The grid is reloaded from the sales table on every call, including calls where Text1 was
        ' empty.
        RefreshDataGridView()
    End Sub

    Private Sub LoadLogoImage()
        Dim old As Image = Image8.Image
        Using img As Image = Image.FromFile(logo)
            Image8.Image = New Bitmap(img)
        End Using
        If old IsNot Nothing Then old.Dispose()
    End Sub
End Class
