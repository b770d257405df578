' Edits coupons and their printed lines in two linked grids. RefreshCoupons fills DataGridView1
' and then calls RefreshLines, which fills DataGridView2 with the lines whose cpnname matches the
' selected coupon; a change of selection refreshes the lines again. Each grid carries the table's
' rowid in a hidden RowKey column, so a finished cell edit goes straight to its row through
' SaveCell. The buttons add or delete a coupon (a delete also clears its lines and rule rows) or
' add or delete a line. Each database step first calls the Open routine for its table, because the
' SQL is built from the shared TableString.
Imports System.Data.SQLite

Partial Friend Class Form59
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Coupon Designer. DataGridView1 lists the Coupons: a coupon is added from Text1 to Text4
    ''' (name, barcode number, amount off, percentage off) and its amounts and barcode settings are
    ''' changed in the grid. DataGridView2 holds the printed lines (CouponLines) of the chosen
    ''' coupon: a line is added from Text5 and its font, size, style, effect, alignment and spacing
    ''' are changed in the grid. Grid edits are written back at once, row by rowid.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Drops the button one pixel for Pause(0.04) and lifts it back, a pressed look, before
        ' this form closes and Form1 returns.
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form59_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        RefreshCoupons()
    End Sub

    Private Sub RefreshCoupons()
        Call OpenCoupons()
        ' Only these coupon columns are listed; rowid is renamed RowKey so SaveCell can find the
        ' row even after the grid is sorted.
        Dim cmd As New SQLiteCommand("SELECT rowid AS RowKey, cpnname, cpncode, pricedscnt, percentagedscnt, brcdfntsize, barcodeAlignment FROM " & TableString & " ORDER BY cpnname")
        FillGrid(cmd, BindingSource1, DataGridView1)
        DataGridView1.Columns.Item("RowKey").Visible = False
        ' The name and the barcode number are the keys that Button1 checks for duplicates and that
        ' lines and deletes are matched on, so they cannot be edited in the grid.
        DataGridView1.Columns.Item("cpnname").ReadOnly = True
        DataGridView1.Columns.Item("cpncode").ReadOnly = True
        DataGridView1.Columns.Item("cpnname").HeaderText = "Coupon Name"
        DataGridView1.Columns.Item("cpncode").HeaderText = "Barcode Number"
        DataGridView1.Columns.Item("pricedscnt").HeaderText = "Amount Off"
        DataGridView1.Columns.Item("percentagedscnt").HeaderText = "% Off"
        DataGridView1.Columns.Item("brcdfntsize").HeaderText = "Barcode Size"
        DataGridView1.Columns.Item("barcodeAlignment").HeaderText = "Barcode Alignment"
        ' The lines are refilled after every coupon refill, so they follow whichever row is
        ' current in the rebuilt grid.
        RefreshLines()
    End Sub

    Private Sub RefreshLines()
        Call OpenCouponLines()
        ' The star brings in every line column, so the column setup below depends on the
        ' CouponLines columns having these names.
        Dim cmd As New SQLiteCommand("SELECT rowid AS RowKey, * FROM " & TableString & " WHERE cpnname = @cpnname ORDER BY [lineNo]")
        cmd.Parameters.AddWithValue("@cpnname", CurrentCoupon())
        FillGrid(cmd, BindingSource2, DataGridView2)
        DataGridView2.Columns.Item("RowKey").Visible = False
        ' cpnname is the same on every listed line, and fntcolor is always set to Black by
        ' Button3, so neither is shown.
        DataGridView2.Columns.Item("cpnname").Visible = False
        DataGridView2.Columns.Item("fntcolor").Visible = False
        DataGridView2.Columns.Item("lineNo").ReadOnly = True
        DataGridView2.Columns.Item("lineNo").HeaderText = "Line"
        DataGridView2.Columns.Item("lntext").HeaderText = "Text"
        DataGridView2.Columns.Item("fntname").HeaderText = "Font"
        DataGridView2.Columns.Item("fntsize").HeaderText = "Size"
        DataGridView2.Columns.Item("fntstyle").HeaderText = "Style (Regular, Bold, Italic)"
        DataGridView2.Columns.Item("fnteffect").HeaderText = "Effect (None, Underline, Strikeout)"
        DataGridView2.Columns.Item("txtalignment").HeaderText = "Alignment (Left, Center, Right)"
        DataGridView2.Columns.Item("LineSpacing").HeaderText = "Space After (points)"
    End Sub

    ''' <summary>
    ''' The name of the coupon chosen in DataGridView1, or "" when there is none.
    ''' </summary>
    Private Function CurrentCoupon() As String
        ' CurrentRow is Nothing when the grid has no rows, so the callers check for "" before
        ' working on a coupon.
        If DataGridView1.CurrentRow Is Nothing Then Return ""
        Return DataGridView1.CurrentRow.Cells("cpnname").Value.ToString
    End Function

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        ' Until DataGridView2 has been filled once, it has no data source, so selection changes
        ' before then do not query lines; RefreshCoupons fills the lines itself afterwards.
        If DataGridView2.DataSource IsNot Nothing Then RefreshLines()
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Both grids share SaveCell, which builds its SQL from TableString, so each handler first
        ' opens its own table.
        Call OpenCoupons()
        SaveCell(DataGridView1, e)
    End Sub

    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        Call OpenCouponLines()
        SaveCell(DataGridView2, e)
    End Sub

    ''' <summary>
    ''' Writes one edited cell to its row of the table TableString names.
    ''' </summary>
    Private Sub SaveCell(ByVal grid As DataGridView, ByVal e As DataGridViewCellEventArgs)
        Dim cn As New SQLiteConnection(SQLConnectionString)
        ' The column comes from the edited column's DataPropertyName and the row from the hidden
        ' RowKey; e.g. changing "% Off" on the row whose RowKey is 7 runs UPDATE … SET
        ' [percentagedscnt] = @value WHERE rowid = 7.
        Dim cmd As New SQLiteCommand("UPDATE " & TableString & " SET [" & grid.Columns(e.ColumnIndex).DataPropertyName & "] = @value WHERE rowid = @rowid", cn)
        cmd.Parameters.AddWithValue("@value", grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        cmd.Parameters.AddWithValue("@rowid", grid.Rows(e.RowIndex).Cells("RowKey").Value)
        cn.Open()
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("This value cannot be saved: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        cn.Close()
    End Sub

    Private Sub DataGridView_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError, DataGridView2.DataError
        ' Stops the grid from raising its own exception dialog when typed text does not fit the
        ' column's type; both grids use this one message.
        e.ThrowException = False
        MsgBox("Please enter a number here!", MsgBoxStyle.Critical, "Error")
    End Sub

    ''' <summary>
    ''' Adds the coupon of Text1 to Text4. Its barcode number is what the cashier scans, so it may
    ''' be neither another coupon's nor an inventory item's (the sale screen looks items up first).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        If Trim(Text1.Text) = "" Or Trim(Text2.Text) = "" Then
            MsgBox("Please enter the coupon's name and its barcode number!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' The amounts are checked here so that CDbl below cannot fail; 0 means no discount of that
        ' kind.
        If Not IsNumeric(Text3.Text) Or Not IsNumeric(Text4.Text) Then
            MsgBox("Please enter the amount off and the percentage off (0 for none)!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        Call OpenCoupons()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        cn.Open()
        ' Names and codes are compared upper-cased, so "summer" and "SUMMER " both count as an
        ' existing "Summer".
        Dim cmd As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(cpnname) = @cpnname OR upper(cpncode) = @cpncode", cn)
        cmd.Parameters.AddWithValue("@cpnname", UCase(Trim(Text1.Text)))
        cmd.Parameters.AddWithValue("@cpncode", UCase(Trim(Text2.Text)))
        Dim coupons As Integer = cmd.ExecuteScalar
        ' Only TableString changes to the inventory; the query runs on the same open connection.
        Call OpenInventory()
        cmd = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(itemid) = @cpncode", cn)
        cmd.Parameters.AddWithValue("@cpncode", UCase(Trim(Text2.Text)))
        Dim items As Integer = cmd.ExecuteScalar
        If coupons > 0 Then
            MsgBox("There is already a coupon with this name or barcode number!", MsgBoxStyle.Critical, "Error")
        ElseIf items > 0 Then
            MsgBox(UCase(Trim(Text2.Text)) & " is an item of the inventory, the coupon needs a barcode number of its own!", MsgBoxStyle.Critical, "Error")
        Else
            ' TableString was moved to the inventory above, so it is pointed back at the coupons
            ' before the insert.
            Call OpenCoupons()
            cmd = New SQLiteCommand("INSERT INTO " & TableString & " (cpncode, cpnname, pricedscnt, percentagedscnt, brcdfntsize, barcodeAlignment) VALUES (@cpncode, @cpnname, @pricedscnt, @percentagedscnt, @brcdfntsize, @barcodeAlignment)", cn)
            ' The barcode number is stored upper-cased and the name trimmed; a new coupon starts
            ' with a barcode size of 24, centred.
            cmd.Parameters.AddWithValue("@cpncode", UCase(Trim(Text2.Text)))
            cmd.Parameters.AddWithValue("@cpnname", Trim(Text1.Text))
            cmd.Parameters.AddWithValue("@pricedscnt", CDbl(Text3.Text))
            cmd.Parameters.AddWithValue("@percentagedscnt", CDbl(Text4.Text))
            cmd.Parameters.AddWithValue("@brcdfntsize", 24)
            cmd.Parameters.AddWithValue("@barcodeAlignment", "Center")
            cmd.ExecuteNonQuery()
        End If
        cn.Close()
        ' The grid is refilled even when the coupon was refused, and the matching below then
        ' selects the existing coupon with that exact name.
        RefreshCoupons()
        ' The new coupon becomes the chosen one, so its lines can be added next.
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' Making the row current raises SelectionChanged, which loads the new coupon's (still
            ' empty) lines into DataGridView2.
            If row.Cells("cpnname").Value.ToString = Trim(Text1.Text) Then DataGridView1.CurrentCell = row.Cells("cpnname")
        Next
    End Sub

    ''' <summary>
    ''' Deletes the chosen coupon with its lines and its rules (the rules hold its name upper-case).
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Top = Button2.Top + 1
        Call Pause(0.04)
        Button2.Top = Button2.Top - 1
        Dim name As String = CurrentCoupon()
        If name = "" Then
            MsgBox("Select a coupon from the table to delete!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If msgboxYN("Are you sure you want to delete the coupon " & name & "?", "Yes", "No", False) <> "vbYes" Then Exit Sub

        Call OpenCoupons()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        cn.Open()
        ' One command serves both deletes: it keeps its @cpnname parameter, and only its
        ' CommandText changes after OpenCouponLines moves TableString to the lines table.
        Dim cmd As New SQLiteCommand("DELETE FROM " & TableString & " WHERE cpnname = @cpnname", cn)
        cmd.Parameters.AddWithValue("@cpnname", name)
        cmd.ExecuteNonQuery()
        Call OpenCouponLines()
        cmd.CommandText = "DELETE FROM " & TableString & " WHERE cpnname = @cpnname"
        cmd.ExecuteNonQuery()
        ' Each of the five rule tables is named directly and is cleared of the rows whose
        ' upper-cased cpncode equals the upper-cased coupon name.
        For Each rules As String In New String() {"CouponClass", "CouponDate", "CouponDay", "CouponItem", "CouponTime"}
            cmd = New SQLiteCommand("DELETE FROM " & rules & " WHERE upper(cpncode) = @cpncode", cn)
            cmd.Parameters.AddWithValue("@cpncode", UCase(Trim(name)))
            cmd.ExecuteNonQuery()
        Next
        cn.Close()
        RefreshCoupons()
    End Sub

    ''' <summary>
    ''' Adds the text of Text5 as the chosen coupon's next line, in the receipt font, centred.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button3.Top = Button3.Top + 1
        Call Pause(0.04)
        Button3.Top = Button3.Top - 1
        If CurrentCoupon() = "" Then
            MsgBox("Select the coupon from the table first!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        Call OpenCouponLines()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("INSERT INTO " & TableString & " (cpnname, [lineNo], lntext, fntsize, fntcolor, fntstyle, fnteffect, fntname, txtalignment, LineSpacing) SELECT @cpnname, IFNULL(MAX([lineNo]), 0) + 1, @lntext, @fntsize, @fntcolor, @fntstyle, @fnteffect, @fntname, @txtalignment, @LineSpacing FROM " & TableString & " WHERE cpnname = @cpnname", cn)
        cmd.Parameters.AddWithValue("@cpnname", CurrentCoupon())
        cmd.Parameters.AddWithValue("@lntext", Text5.Text)
        ' A receipt font size of 0 or less falls back to 10, and a blank receipt font name falls
        ' back to Arial.
        cmd.Parameters.AddWithValue("@fntsize", If(ReceiptFontSize > 0, ReceiptFontSize, 10))
        cmd.Parameters.AddWithValue("@fntcolor", "Black")
        cmd.Parameters.AddWithValue("@fntstyle", "Regular")
        cmd.Parameters.AddWithValue("@fnteffect", "None")
        cmd.Parameters.AddWithValue("@fntname", If(Trim(ReceiptFontName) <> "", ReceiptFontName, "Arial"))
        cmd.Parameters.AddWithValue("@txtalignment", "Center")
        cmd.Parameters.AddWithValue("@LineSpacing", 0)
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
        Text5.Text = ""
        RefreshLines()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Button4.Top = Button4.Top + 1
        Call Pause(0.04)
        Button4.Top = Button4.Top - 1
        If DataGridView2.CurrentRow Is Nothing Then
            MsgBox("Select a line from the table to delete!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        Call OpenCouponLines()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("DELETE FROM " & TableString & " WHERE rowid = @rowid", cn)
        ' The line is deleted by its rowid, so the remaining lines keep their numbers, and the
        ' next added line still continues from the highest one.
        cmd.Parameters.AddWithValue("@rowid", DataGridView2.CurrentRow.Cells("RowKey").Value)
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
        RefreshLines()
    End Sub
End Class
