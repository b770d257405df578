Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' Zeroes the five total boxes, loads the sale lines into BindingSource2 and the grid, then
    ''' recomputes the totals once for each row r. Every pass regroups rows 0 to r from scratch, so
    ''' the figures left on screen come from the last pass, which covers the whole sale.
    ''' </summary>
    Public Sub RefreshPrices()
        Text2.Text = FormatNumber(0, Decimals1)
        Text8.Text = FormatNumber(0, Decimals1)
        Text3.Text = FormatNumber(0, Decimals1)
        Text4.Text = FormatNumber(0, Decimals1)
        Text5.Text = FormatNumber(0, Decimals1)
        t44 = 0
        Dim i, p, r As Short
        Dim q3, q33 As Boolean
        For p = 0 To 10
            array1(p) = ""
        Next p
        OpenSalesGrid()
        Dim cnn As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim DRV As DataRowView
        Dim cmd As New SQLite.SQLiteCommand(SqlCommandString, cnn)
        cnn.Open()
        Dim rdrInvoice = cmd.ExecuteReader
        Dim dttbl As New DataTable(TableString)
        dttbl.Load(rdrInvoice)
        BindingSource2.DataSource = dttbl
        DataGridView1.DataSource = BindingSource2
        Dim check As Boolean
        ' check is True for an empty sale. The totals then stay at zero and the pole display is
        ' left alone, but the grid columns are still laid out.
        If BindingSource2.Count > 0 Then
            check = False
        Else
            check = True
        End If
        DRV = BindingSource2.Current

        ' p becomes the index of the last row, or -1 when there are no rows.
        p = BindingSource2.Count - 1
        DataGridView1.Refresh()
        rdrInvoice.Close()
        cnn.Close()
        Dim jjj As Short
        Dim array2(,) As String
        If check = False Then
            For r = 0 To p
                q3 = True
                q33 = True
                ' PostTaxInsertion True means taxes are added on top of the prices. False means
                ' the prices already include them.
                If PostTaxInsertion = True Then
                    cnn.Open()
                    dttbl.Load(rdrInvoice)
                    BindingSource2.DataSource = dttbl
                    BindingSource2.MoveFirst()
                    DRV = BindingSource2.Current
                    ' Moves the cursor to row r by calling MoveNext r times. For r = 2, i = 0 does
                    ' not move, and i = 1 and i = 2 each move once.
                    For i = 0 To r
                        If i <> 0 Then
                            BindingSource2.MoveNext()
                            DRV = BindingSource2.Current
                        End If
                    Next i
                    DRV = BindingSource2.Current
                    array1(0) = DRV("itemid")
                    If DRV("tax") = 0 Then
                        q3 = True
                    Else
                        q3 = False
                    End If
                    If DRV("tax2") = 0 Then
                        q33 = True
                    Else
                        q33 = False
                    End If
                    array1(8) = DRV("tax")
                    array1(10) = DRV("tax2")
                    ' A line with both rates at zero adds its price to the untaxed subtotal in
                    ' Text3. Any other line adds to t44, shown in Text4. For example, prices 10 at
                    ' (0,0) and 4 at (5,0) give Text3 = 10 and Text4 = 4.
                    If array1(8) = 0 And array1(10) = 0 Then
                        Text3.Text = FormatNumber(CDbl(Text3.Text) + DRV("price"), Decimals1)
                    Else
                        t44 = t44 + DRV("price")
                        Text4.Text = FormatNumber(t44, Decimals1)
                        Text3.Text = FormatNumber(Text3.Text, Decimals1)
                    End If
                    t3 = Text3.Text
                    t4 = Text4.Text
                    cnn.Close()
                    cnn.Open()
                    dttbl.Load(rdrInvoice)
                    BindingSource2.DataSource = dttbl
                    DRV = BindingSource2.Current
                    ' After the loop above, i is r + 1, so this test always holds. array2 is sized
                    ' to r + 2 rows, which leaves room for every row to form its own group plus
                    ' the slot at index jjj.
                    If i >= 0 Then
                        jjj = 0
                        Dim check1 As Boolean = False
                        ReDim array2(i, 2)
                        If BindingSource2.Count > 0 Then
                            BindingSource2.MoveFirst()
                            DRV = BindingSource2.Current
                        End If
                        ' Groups rows 0 to r by their (tax, tax2) pair. Each array2 row holds the
                        ' two rates and the summed price, and jjj counts the groups. For example,
                        ' rows (5,0,10), (5,0,4) and (0,7,3) give the groups (5,0,14) and (0,7,3),
                        ' with jjj = 2.
                        For i = 0 To r

                            If jjj = 0 Then
                                array2(0, 0) = DRV("tax")
                                array2(0, 1) = DRV("tax2")
                                array2(0, 2) = FormatNumber(DRV("price"), Decimals1)
                                jjj = jjj + 1
                            Else
                                ' Compares the row against every group slot from jjj down to 0. On
                                ' a match the price is added and check1 is set. The decrement
                                ' below then cancels the later increment, so the group count is
                                ' unchanged. With no match, the pair fills slot jjj and the count
                                ' grows by one.
                                For p = jjj To 0 Step -1
                                    If Trim(DRV("tax")) = Trim(array2(p, 0)) And
Trim(DRV("tax2")) = Trim(array2(p, 1)) Then
                                        array2(p, 2) = FormatNumber(array2(p, 2) +
DRV("price"), Decimals1)
                                        check1 = True
                                    End If
                                Next p
                                If check1 = True Then
                                    jjj = jjj - 1
                                Else
                                    array2(jjj, 0) = DRV("tax")
                                    array2(jjj, 1) = DRV("tax2")
                                    array2(jjj, 2) = FormatNumber(DRV("price"), Decimals1)
                                End If
                                check1 = False
                                jjj = jjj + 1
                            End If

                            BindingSource2.MoveNext()
                            DRV = BindingSource2.Current
                        Next i

                    End If
                    cnn.Close()
                    t22 = 0
                    t88 = 0
                    ' In post-tax mode each group's tax is its price sum times its rate over 100,
                    ' rounded to Decimals1 before it is added in. For example, 14 at 5% gives
                    ' 0.70.
                    For p = 0 To jjj - 1

                        t22 = t22 + FormatNumber((array2(p, 2) * array2(p, 0)) / 100,
Decimals1)
                        t88 = t88 + FormatNumber((array2(p, 2) * array2(p, 1)) / 100,
Decimals1)
                    Next p
                    Text2.Text = FormatNumber(t22, Decimals1)
                    Text8.Text = FormatNumber(t88, Decimals1)
                    t2 = Text2.Text
                    t8 = Text8.Text
                    ' The total is the untaxed subtotal plus the taxed subtotal plus both taxes.
                    Text5.Text = FormatNumber(t2 + t3 + t4 + t8, Decimals1)
                Else
                    cnn.Open()
                    dttbl.Load(rdrInvoice)
                    BindingSource2.DataSource = dttbl
                    BindingSource2.MoveFirst()
                    DRV = BindingSource2.Current
                    For i = 0 To r
                        If i <> 0 Then
                            BindingSource2.MoveNext()
                            DRV = BindingSource2.Current
                        End If
                    Next i
                    DRV = BindingSource2.Current
                    array1(0) = DRV("itemid")
                    If DRV("tax") = 0 Then
                        q3 = True
                    Else
                        q3 = False
                    End If

                    If DRV("tax2") = 0 Then
                        q33 = True
                    Else
                        q33 = False
                    End If

                    array1(8) = DRV("tax")

                    array1(10) = DRV("tax2")

                    If array1(8) = 0 And array1(10) = 0 Then
                        Text3.Text = FormatNumber(CDbl(Text3.Text) + DRV("price"), Decimals1)
                    Else
                        t44 = t44 + DRV("price")
                        Text4.Text = FormatNumber(t44, Decimals1)
                        Text3.Text = FormatNumber(Text3.Text, Decimals1)
                    End If
                    t3 = Text3.Text
                    t4 = Text4.Text
                    cnn.Close()


                    cnn.Open()
                    dttbl.Load(rdrInvoice)
                    BindingSource2.DataSource = dttbl
                    DRV = BindingSource2.Current
                    If i >= 0 Then
                        jjj = 0
                        Dim check1 As Boolean = False
                        ReDim array2(i, 2)
                        If BindingSource2.Count > 0 Then
                            BindingSource2.MoveFirst()
                            DRV = BindingSource2.Current
                        End If
                        For i = 0 To r

                            If jjj = 0 Then
                                array2(0, 0) = DRV("tax")
                                array2(0, 1) = DRV("tax2")
                                array2(0, 2) = FormatNumber(DRV("price"), Decimals1)
                                jjj = jjj + 1
                            Else
                                For p = jjj To 0 Step -1
                                    If Trim(DRV("tax")) = Trim(array2(p, 0)) And
Trim(DRV("tax2")) = Trim(array2(p, 1)) Then
                                        array2(p, 2) = FormatNumber(array2(p, 2) + DRV("price"), Decimals1)
                                        check1 = True
                                    End If
                                Next p
                                If check1 = True Then
                                    jjj = jjj - 1
                                Else
                                    array2(jjj, 0) = DRV("tax")
                                    array2(jjj, 1) = DRV("tax2")
                                    array2(jjj, 2) = FormatNumber(DRV("price"), Decimals1)
                                End If
                                check1 = False
                                jjj = jjj + 1
                            End If

                            BindingSource2.MoveNext()
                            DRV = BindingSource2.Current
                        Next i
                    End If
                    cnn.Close()
                    t22 = 0
                    t88 = 0
                    For p = 0 To jjj - 1

                        ' With codependent taxes, the second tax sits on top of a
                        ' first-tax-inclusive amount, so the second tax is stripped first. For
                        ' example, gross 115.5 at tax 5 and tax2 10 gives t88 = 115.5 - 105 = 10.5
                        ' and t22 = 105 - 100 = 5.
                        If TaxCodependent = True Then
                            t88 = t88 + FormatNumber(array2(p, 2) - array2(p, 2) / (1 + array2(p, 1) / 100), Decimals1)
                            t22 = t22 + FormatNumber(array2(p, 2) / (1 + array2(p, 1) / 100) - array2(p, 2) / (1 + array2(p, 1) / 100) / (1 + array2(p, 0) / 100), Decimals1)

                        Else
                            ' Here both rates apply to the same net base: net = gross / (1 + (tax
                            ' + tax2) / 100). For example, 115 at 5 and 10 gives a net of 100, so
                            ' t22 = 5 and t88 = 10. CDbl is needed because array2 holds strings,
                            ' and adding two strings would join "5" and "10" into "510".
                            t22 = t22 + FormatNumber(array2(p, 2) / (1 + (CDbl(array2(p, 0)) + CDbl(array2(p, 1))) / 100) * array2(p, 0) / 100, Decimals1)
                            t88 = t88 + FormatNumber(array2(p, 2) / (1 + (CDbl(array2(p, 0)) + CDbl(array2(p, 1))) / 100) * array2(p, 1) / 100, Decimals1)

                        End If
                    Next p
                    Text2.Text = FormatNumber(t22, Decimals1)
                    Text8.Text = FormatNumber(t88, Decimals1)
                    t2 = Text2.Text
                    t8 = Text8.Text
                    ' The taxes are already inside the prices, so the total is just the two
                    ' subtotals. Text2 and Text8 only show how much of it is tax.
                    Text5.Text = FormatNumber(t3 + t4, Decimals1)
                End If
            Next r

            ' The pole display is updated unless PolePORT, trimmed and lowercased, is "none".
            If LCase(Trim(PolePORT)) <> "none" Then
                TotalText = "TOTAL:"
                TotPriceText = Trim(Label11.Text) + " " + Trim(Text5.Text)
                Pole_Clear_1()
                Pole_Clear_2()
                Pole_Total_2()
            End If
        End If

        ' This layout runs even for an empty sale. The query result must supply every column named
        ' here, or the lookup by name finds no column.
        DataGridView1.Columns("ItemNo").DisplayIndex = 0
        DataGridView1.Columns("Description").DisplayIndex = 1
        DataGridView1.Columns("Qty").DisplayIndex = 2
        DataGridView1.Columns("ItemID").DisplayIndex = 3
        DataGridView1.Columns("price").DisplayIndex = 4
        DataGridView1.Columns("tax").DisplayIndex = 5
        DataGridView1.Columns("tax2").DisplayIndex = 6
        DataGridView1.Columns("price").HeaderText = "Price"
        DataGridView1.Columns("ItemNo").Width = 48
        DataGridView1.Columns("Description").Width = 405
        DataGridView1.Columns("ItemID").Width = 172
        DataGridView1.Columns("price").Width = 109
        DataGridView1.Columns("Qty").Width = 56

        DataGridView1.Columns("tax").Visible = False
        DataGridView1.Columns("tax2").Visible = False
        DataGridView1.Columns("Supply").Visible = False
        DataGridView1.Columns("PrintTo").Visible = False
        DataGridView1.Columns("ItemNo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The price column format follows Decimals1 only for 2 or 3. Any other value leaves the
        ' grid's default format.
        If Decimals1 = 2 Then
            DataGridView1.Columns("price").DefaultCellStyle.Format = "N2"
        ElseIf Decimals1 = 3 Then
            DataGridView1.Columns("price").DefaultCellStyle.Format = "N3"
        End If
    End Sub

    ''' <summary>
    ''' Opens Form11 without any permission check. It shows Button8 and Button3 there and hides
    ''' Button1 and Button2.
    ''' </summary>
    Public Sub abt_Click(eventSender As Object, eventArgs As EventArgs) Handles abt.Click
        Dim frminst As Form11 = Form11
        frminst.Show()
        frminst.Activate()
        frminst.Button8.Visible = True
        frminst.Button3.Visible = True
        frminst.Button1.Visible = False
        frminst.Button2.Visible = False
    End Sub

    ''' <summary>
    ''' Opens Form22 without any permission check.
    ''' </summary>
    Public Sub ap_Click(eventSender As Object, eventArgs As EventArgs) Handles ap.Click
        Dim frminst As Form22 = Form22
        frminst.Show()
        frminst.Activate()
    End Sub

    ''' <summary>
    ''' Opens Form14 when either check passes. The first is an Employee row whose EmpPass equals
    ''' LogIn and whose pass2 flag is true. The second is the setup record's managerpass equaling
    ''' LogIn. Otherwise it shows Access Denied.
    ''' </summary>
    Public Sub bcd_Click(eventSender As Object, eventArgs As EventArgs) Handles bcd.Click
        OpenEmployee()
        result = False
        Dim SQLconnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLite.SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass2 = @pass", SQLconnection)
        cmd.Parameters.AddWithValue("@LogIn", LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        SQLconnection.Open()
        Dim Rdr = cmd.ExecuteReader
        Dim DtTbl As New DataTable(TableString)
        DtTbl.Load(Rdr)
        BindingSource1.DataSource = DtTbl 'get dataset into binding source
        Dim oDrv As DataRowView = BindingSource1.Current
        ' Any matching employee row is enough. The row's contents are not read.
        If BindingSource1.Count > 0 Then result = True
        Rdr.Close()
        SQLconnection.Close()
        ' The second query reads only the current, first setup row. Its managerpass grants access
        ' even when the employee check failed.
        OpenSetupNT()
        SQLconnection = New SQLite.SQLiteConnection(SQLConnectionString)
        cmd = New SQLite.SQLiteCommand(SqlCommandString, SQLconnection)
        SQLconnection.Open()
        Rdr = cmd.ExecuteReader
        DtTbl = New DataTable(TableString)
        DtTbl.Load(Rdr)
        BindingSource1.DataSource = DtTbl 'get dataset into binding source
        oDrv = BindingSource1.Current
        ' This test can only turn result on, never off. So the manager password and the employee
        ' flag act as alternatives.
        If oDrv.Row("managerpass") = LogIn Then result = True
        Rdr.Close()
        SQLconnection.Close()
        If result = True Then
            Dim frminst As Form14 = Form14
            frminst.Show()
            frminst.Activate()
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Follows the same two checks as bcd_Click, but the employee flag tested is pass10 and the
    ''' form opened is Form4.
    ''' </summary>
    Public Sub bcid_Click(eventSender As Object, eventArgs As EventArgs) Handles bcid.Click
        OpenEmployee()
        result = False
        Dim SQLconnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLite.SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass10 = @pass", SQLconnection)
        cmd.Parameters.AddWithValue("@LogIn", LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        SQLconnection.Open()
        Dim Rdr = cmd.ExecuteReader
        Dim DtTbl As New DataTable(TableString)
        DtTbl.Load(Rdr)
        BindingSource1.DataSource = DtTbl 'get dataset into binding source
        Dim oDrv As DataRowView = BindingSource1.Current
        If BindingSource1.Count > 0 Then result = True
        Rdr.Close()
        SQLconnection.Close()
        OpenSetupNT()
        SQLconnection = New SQLite.SQLiteConnection(SQLConnectionString)
        cmd = New SQLite.SQLiteCommand(SqlCommandString, SQLconnection)
        SQLconnection.Open()
        Rdr = cmd.ExecuteReader
        DtTbl = New DataTable(TableString)
        DtTbl.Load(Rdr)
        BindingSource1.DataSource = DtTbl 'get dataset into binding source
        oDrv = BindingSource1.Current
        If oDrv.Row("managerpass") = LogIn Then result = True
        Rdr.Close()
        SQLconnection.Close()
        If result = True Then
            Dim frminst As Form4 = Form4
            frminst.Show()
            frminst.Activate()
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Opens Form3 without any permission check.
    ''' </summary>
    Public Sub BrwsInv_Click(eventSender As Object, eventArgs As EventArgs) Handles BrwsInv.Click
        Dim frminst As Form3 = Form3
        frminst.Show()
        frminst.Activate()
    End Sub
End Class
