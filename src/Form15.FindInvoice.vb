Imports System.Data.SQLite

Partial Friend Class Form15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Find. With the first search option (the only one while Frame1 is hidden, as in reprint,
    ''' refund and the hidden reprints from Form1 and Module1) it loads the invoice whose number is
    ''' in Text1: its Invoice row into the text boxes and its lines into the grid, LineID first and
    ''' in the lineid order that the print, refund and split code read them in. The other options
    ''' list the invoices whose customer name or item holds the search word, or whose date lies in
    ''' the range of Text2 and Text3. A card slip reprint (creprint, set by CreditReprint) is printed
    ''' at once.
    ''' </summary>
    Public Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Button25.Top = Button25.Top + 1
        Pause(0.04)
        Button25.Top = Button25.Top - 1
        Dim table As New DataTable
        Dim command As SQLiteCommand
        Text12.Text = "" : Text13.Text = "" : Text8.Text = "" : Text11.Text = ""
        Text4.Text = "" : Text9.Text = "" : Text7.Text = "" : Text6.Text = ""
        OpenInvoice()
        Dim connection As New SQLiteConnection(SQLConnectionString)
        connection.Open()
        ' A hidden form reports every option image as not visible, so it searches by number.
        If ImgOpt2.Visible Or ImgOpt3.Visible Or ImgOpt4.Visible Then
            Dim sql As String = "SELECT DISTINCT invoice.invoiceid AS InvoiceID, invoice.[Date] AS [Date], invoice.Payment AS Payment, (customer.FName || ' ' || customer.Lname) AS Customer FROM invoice, [cross], customer, inventory WHERE invoice.invoiceid = [cross].invoiceid AND customer.customerid = [cross].customerid AND inventory.itemid = [cross].itemid AND "
            If ImgOpt2.Visible Then
                sql = sql & "(customer.FName || ' ' || customer.Lname) LIKE @word"
            ElseIf ImgOpt3.Visible Then
                sql = sql & "([cross].itemid LIKE @word OR inventory.itemdescription LIKE @word)"
            ElseIf IsDate(Trim(Text2.Text)) And IsDate(Trim(Text3.Text)) Then
                sql = sql & "SUBSTR(invoice.[Date], 1, 10) BETWEEN @from AND @to"
            Else
                connection.Close()
                MsgBox("Please input proper dates in the date boxes", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If
            command = New SQLiteCommand(sql & " ORDER BY invoice.invoiceid", connection)
            command.Parameters.AddWithValue("@word", "%" & Trim(Text1.Text) & "%")
            If ImgOpt4.Visible Then
                command.Parameters.AddWithValue("@from", CDate(Trim(Text2.Text)).ToString("yyyy-MM-dd"))
                command.Parameters.AddWithValue("@to", CDate(Trim(Text3.Text)).ToString("yyyy-MM-dd"))
            End If
            table.Load(command.ExecuteReader())
        Else
            command = New SQLiteCommand("SELECT * FROM Invoice WHERE invoiceid = @invoiceid", connection)
            command.Parameters.AddWithValue("@invoiceid", Trim(Text1.Text))
            Dim reader As SQLiteDataReader = command.ExecuteReader()
            If reader.Read() Then
                Text12.Text = reader("InvoiceID").ToString
                Text13.Text = CDate(reader("Date")).ToShortDateString
                Text8.Text = CDate(reader("Time")).ToLongTimeString
                Text11.Text = reader("Register").ToString
                Text7.Text = reader("LocationOrSource").ToString
                Text6.Text = reader("Payment").ToString
                Text9.Text = reader("SalesPerson").ToString
            End If
            reader.Close()
            If Text12.Text <> "" Then
                ' The customer of the sale is kept on its lines; a sale without lines counts as
                ' customer 0.
                command = New SQLiteCommand("SELECT customerid FROM [Cross] WHERE invoiceid = @invoiceid LIMIT 1", connection)
                command.Parameters.AddWithValue("@invoiceid", Text12.Text)
                Text4.Text = CStr(If(command.ExecuteScalar(), 0))
                command = New SQLiteCommand("select [cross].lineid as LineID,[cross].itemid as ItemID,inventory.itemdescription as Description,[cross].qty as Qty,[cross].price as Price,[cross].tax as Tax,[cross].tax2 as Tax2 from invoice,[cross],customer,inventory where invoice.invoiceid=[cross].invoiceid and customer.customerid=[cross].customerid and inventory.itemid=[cross].itemid and invoice.invoiceid = @invoiceid order by [cross].lineid ", connection)
                command.Parameters.AddWithValue("@invoiceid", Text12.Text)
                table.Load(command.ExecuteReader())
            End If
        End If
        connection.Close()
        DataGridView1.DataSource = table
        If Text12.Text = "" And Not (ImgOpt2.Visible Or ImgOpt3.Visible Or ImgOpt4.Visible) Then
            MsgBox("Invoice not found!", MsgBoxStyle.Critical, "Error")
        ElseIf creprint = True Then
            Button17_Click(Button17, New System.EventArgs())
        End If
    End Sub

End Class
