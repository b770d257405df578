Imports System.Data.SQLite

Partial Friend Class Form15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' index holds the 1-based grid row being worked on and is set back to zero at the end of each
    ''' click.
    ''' </summary>
    Dim a As Short

    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings

    End Sub

    Private Sub Button4_Click(sender As Object, e As System.EventArgs) Handles Button4.Click

        ' Nudging the button down for a moment gives a pressed look before the work starts.
        Button4.Top += 1
        Pause(0.04)
        Button4.Top -= 1

        ' Count is tested as a Boolean, so any nonzero count goes on.
        If DataGridView1.SelectedRows.Count Then ' if there are any selected rows...
            Dim allRows$ = ""
            ' Row positions are kept 1-based in a comma list, e.g. grid rows 0 and 2 give "1,3",
            ' in the order SelectedRows returns them.
            For Each row As DataGridViewRow In DataGridView1.SelectedRows ' Get all Rows
                If Trim$(allRows$) = "" Then
                    allRows$ = CStr(row.Index + 1)
                Else
                    allRows$ = allRows$ & "," & CStr(row.Index + 1)
                End If
            Next
            Dim str() As String = Trim$(allRows$).Split(CChar(",")) ' line number
            Dim rowCount As Integer = DataGridView1.RowCount
            ' Lines are split from the highest line number down, so the lower ones keep their numbers.
            Array.Sort(str, Function(p, q) CInt(Trim$(DataGridView1.Item(0, CInt(q) - 1).Value)).CompareTo(CInt(Trim$(DataGridView1.Item(0, CInt(p) - 1).Value))))
            For I As Integer = 0 To UBound(str)
                index = CInt(str(I))
                Dim id As Short, pr!, c!, qty!, iid$, tax!, tax2!
                qty = 0

                OpenCross()
                Dim mycn As New SQLiteConnection(SQLConnectionString)
                Dim mydr As SQLiteDataReader = Nothing
                Dim ACMD As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE InvoiceID = @InvoiceID and LineID = @LineID", mycn)
                ACMD.Parameters.AddWithValue("@InvoiceID", Trim$(Text1.Text))
                ' The line number comes from the row's first cell, not from its position in the
                ' grid.
                ACMD.Parameters.AddWithValue("@LineID", Trim$(DataGridView1.Item(0, index - 1).Value))
                Try
                mycn.Open()
                mydr = ACMD.ExecuteReader()
                ' Only the first matching record is read; if none matches, the locals keep their
                ' defaults, qty stays 0 and nothing is split.
                While mydr.Read = True
                    id = Trim$(DataGridView1.Item(0, index - 1).Value)
                    pr = mydr("Price")
                    qty = mydr("Qty")
                    c = mydr("Supply")
                    iid$ = mydr("ItemID")
                    tax = mydr("Tax")
                    tax2 = mydr("Tax2")
                    Exit While
                End While

                ' Quantities of 1 or below, or with a fraction such as 2.5, fail this test and the
                ' line is left as it is.
                If qty > 1 And qty = Int(qty) Then ' if the quantity is bigger than 1.
                    Dim ACMD1 As New SQLiteCommand("DELETE FROM " & TableString & " WHERE InvoiceID = @InvoiceID and LineID = @LineID", mycn)
                    ACMD1.Parameters.AddWithValue("@InvoiceID", Trim$(Text1.Text))
                    ACMD1.Parameters.AddWithValue("@LineID", id)
                    ACMD1.ExecuteNonQuery()

                    Dim x As Short
                    ' Each later line number x + 1 is rewritten to x, up to the current line count,
                    ' so numbering stays contiguous after the delete.
                    For x = id To rowCount
                        Dim ACMD4 As New SQLiteCommand("UPDATE " & TableString & " SET LineID = @LineID WHERE InvoiceID = @InvoiceID and LineID = @LineID2", mycn)
                        ACMD4.Parameters.AddWithValue("@LineID", x)
                        ACMD4.Parameters.AddWithValue("@InvoiceID", Trim$(Text1.Text))
                        ACMD4.Parameters.AddWithValue("@LineID2", x + 1)
                        ACMD4.ExecuteNonQuery()
                    Next

                    ' New lines are numbered from RowCount onward; e.g. with 5 grid rows and qty
                    ' 3, old lines become 1 to 4 and the new ones are 5, 6 and 7.
                    For x = rowCount To rowCount + qty - 1
                        Dim ACMD2 As New SQLiteCommand("INSERT INTO " & TableString & " (invoiceid,lineid,itemid,customerid,qty,supply,price,tax,tax2) VALUES (@invoiceid,@lineid,@itemid,@customerid,@qty,@supply,@price,@tax,@tax2)", mycn)
                        ACMD2.Parameters.AddWithValue("@invoiceid", Trim$(Text1.Text))
                        ACMD2.Parameters.AddWithValue("@lineid", x)
                        ACMD2.Parameters.AddWithValue("@itemid", iid$)
                        ACMD2.Parameters.AddWithValue("@customerid", Text4.Text)
                        ACMD2.Parameters.AddWithValue("@qty", "1")
                        ACMD2.Parameters.AddWithValue("@supply", c)
                        ' Unit price is the line price over qty, rounded to Decimals1 places; e.g.
                        ' 10 over 3 at 2 decimals gives 3.33 each, so the three lines sum to 9.99.
                        ACMD2.Parameters.AddWithValue("@price", CSng(FormatNumber(pr / qty, Decimals1)))
                        ACMD2.Parameters.AddWithValue("@tax", tax)
                        ACMD2.Parameters.AddWithValue("@tax2", tax2)
                        ACMD2.ExecuteNonQuery()
                    Next
                    rowCount += CInt(qty) - 1
                End If
                Finally
                    If mydr IsNot Nothing Then mydr.Close()
                    mycn.Close()
                End Try
            Next
            ' Reloads the grid so it shows the new lines.
            Button25_Click(Button25, New System.EventArgs())
        Else
            MsgBox("Please select a row (not just a single cell), from this invoice, first!" & vbNewLine & "To select an entire row, you must click on the" & vbNewLine & "very first cell of the row in question.", MsgBoxStyle.Critical, "Error")
        End If
        index = 0
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
