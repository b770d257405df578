Imports System.Data.SQLite

Partial Friend Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Security: the manager password in the shared Setup (ManagerPass). It opens every
    ''' permission check of Form1 and the log-in (Form61); "disabled" lets the program start
    ''' without a log-in, and CheckBox1 chooses it.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form10_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        CheckBox1.Checked = (ManagerPassword() = "disabled")
    End Sub

    Private Function ManagerPassword() As String
        Call OpenSetupNT()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT managerpass FROM " & TableString & " LIMIT 1", cn)
        cn.Open()
        ManagerPassword = cmd.ExecuteScalar().ToString
        cn.Close()
    End Function

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Text1.Enabled = Not CheckBox1.Checked
        Text2.Enabled = Not CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' Saves the new password, or "disabled". A user logged in with the old manager password
    ''' keeps the manager's rights under the new one.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim NewPass As String
        Button19.Top = Button19.Top + 1
        Call Pause(0.04)
        Button19.Top = Button19.Top - 1

        If CheckBox1.Checked Then
            NewPass = "disabled"
        ElseIf Text1.Text = "" Then
            MsgBox("Please enter the new password!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        ElseIf Text1.Text <> Text2.Text Then
            MsgBox("The two passwords you entered are not the same!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        Else
            NewPass = Text1.Text
        End If

        Dim OldPass As String = ManagerPassword()
        Call OpenSetupNT()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("UPDATE " & TableString & " SET managerpass = @managerpass", cn)
        cmd.Parameters.AddWithValue("@managerpass", NewPass)
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()

        If LogIn = OldPass Then LogIn = NewPass
        Text1.Text = ""
        Text2.Text = ""
        MsgBox("The manager password was saved.", MsgBoxStyle.Information, "Security")
    End Sub
End Class
