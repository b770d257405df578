Imports System.Data.SQLite

Partial Friend Class BulkDeletion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bulk Deletion: deletes the old sales, every Invoice dated on or before the chosen day and
    ''' its lines in Cross, in one transaction.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub BulkDeletion_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        DateTimePicker1.Value = Today.AddYears(-1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Deleted As Integer
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        If msgboxYN("Delete every sale dated on or before " & DateTimePicker1.Value.ToShortDateString & "? This cannot be undone.", "Yes", "No", False) <> "vbYes" Then Exit Sub

        Call OpenInvoice()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        cn.Open()
        Using tr As SQLiteTransaction = cn.BeginTransaction()
            Dim cmd As New SQLiteCommand("DELETE FROM [Cross] WHERE InvoiceID IN (SELECT InvoiceID FROM " & TableString & " WHERE [Date] <= @dt)", cn, tr)
            cmd.Parameters.AddWithValue("@dt", CDate(DateTimePicker1.Value.ToShortDateString))
            cmd.ExecuteNonQuery()
            cmd = New SQLiteCommand("DELETE FROM " & TableString & " WHERE [Date] <= @dt", cn, tr)
            cmd.Parameters.AddWithValue("@dt", CDate(DateTimePicker1.Value.ToShortDateString))
            Deleted = cmd.ExecuteNonQuery()
            tr.Commit()
        End Using
        cn.Close()
        Label2.Text = Deleted & " sales dated on or before " & DateTimePicker1.Value.ToShortDateString & " were deleted."
    End Sub
End Class
