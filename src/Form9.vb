' Loads and saves the company details kept in the shared Setup table. Form9_Load and
' Button19_Click each call OpenSetupNT first, which sets the connection string, query and table
' name they use, so that call must come before the connection is built. Load copies the first row
' into Text1 to Text6. Saving writes the trimmed texts back, then updates the shared variables and
' Form1's heading, so later receipts use the new values without a restart. Button17 closes the
' form and brings Form1 back.
Imports System.Data.SQLite

Partial Friend Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' General Info: the company's name, phone and address printed at the head of the receipts and
    ''' the three closing messages printed at their foot, in the shared Setup (OpenSetupNT). The
    ''' registration key is issued for the company name (Form1.ThePasswordShouldBe), so a new name
    ''' needs its own key: the check at the next start asks for it.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' The button drops by one unit for 0.04 seconds and then returns, which gives it a pressed
        ' look before the action runs.
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form9_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)

        Call OpenSetupNT()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        ' LIMIT 1 reads only the first row; if the table has no rows, the boxes keep whatever they
        ' already held.
        Dim cmd As New SQLiteCommand(SqlCommandString & " LIMIT 1", cn)
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        If dr.Read Then
            Text1.Text = dr("CompanyName").ToString
            Text2.Text = dr("CompanyPhone").ToString
            Text3.Text = dr("CompanyAddress").ToString
            Text4.Text = dr("endmsg").ToString
            Text5.Text = dr("endmsg2").ToString
            Text6.Text = dr("endmsg3").ToString
        End If
        dr.Close()
        cn.Close()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Call Pause(0.04)
        Button19.Top = Button19.Top - 1

        ' Only the name is required; the phone, address and messages may be saved empty.
        If Trim(Text1.Text) = "" Then
            MsgBox("Please enter the company name!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        Call OpenSetupNT()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("UPDATE " & TableString & " SET CompanyName = @CompanyName, CompanyPhone = @CompanyPhone, CompanyAddress = @CompanyAddress, endmsg = @endmsg, endmsg2 = @endmsg2, endmsg3 = @endmsg3", cn)
        cmd.Parameters.AddWithValue("@CompanyName", Trim(Text1.Text))
        cmd.Parameters.AddWithValue("@CompanyPhone", Trim(Text2.Text))
        cmd.Parameters.AddWithValue("@CompanyAddress", Trim(Text3.Text))
        cmd.Parameters.AddWithValue("@endmsg", Trim(Text4.Text))
        cmd.Parameters.AddWithValue("@endmsg2", Trim(Text5.Text))
        cmd.Parameters.AddWithValue("@endmsg3", Trim(Text6.Text))
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()

        ' The comparison runs before CompanyName1 is overwritten, since afterwards both sides
        ' would match; because both sides are trimmed, a change in surrounding spaces alone does
        ' not count as a new name.
        Dim NameChanged As Boolean = (Trim(CompanyName1) <> Trim(Text1.Text))
        CompanyName1 = Trim(Text1.Text)
        CompanyPhone = Trim(Text2.Text)
        CompanyAddress = Trim(Text3.Text)
        endmsg = Trim(Text4.Text)
        endmsg2 = Trim(Text5.Text)
        endmsg3 = Trim(Text6.Text)
        ' The main form's heading shows the new name at once.
        Form1.label1.Text = CompanyName1
        If NameChanged Then
            MsgBox("The information was saved." & vbCrLf & "The registration key is issued for the company name: with a new name, the program asks for the key of that name at its next start.", MsgBoxStyle.Information, "General Info")
        Else
            MsgBox("The information was saved.", MsgBoxStyle.Information, "General Info")
        End If
    End Sub
End Class
