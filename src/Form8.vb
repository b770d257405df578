Imports System.Data.SQLite

Partial Friend Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Main Setup: this station's own Setup row in RM.db3 beside the program (OpenSetup): register
    ''' number, location, the path of the shared database, the backup folder the exit backup copies
    ''' to, the receipt logo, and the printing, customer-details and auto-complete switches.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form8_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)

        Call OpenSetup()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString & " LIMIT 1", cn)
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        If dr.Read Then
            Text1.Text = dr("register").ToString
            Text2.Text = dr("location").ToString
            Text3.Text = dr("databasepath").ToString
            Text4.Text = dr("backup1").ToString
            Text5.Text = dr("logo").ToString
            CheckBox1.Checked = dr("printeroff")
            CheckBox2.Checked = dr("custinfo")
            CheckBox3.Checked = dr("autocomplete")
        End If
        dr.Close()
        cn.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "Database (*.db3)|*.db3"
            If dlg.ShowDialog() = DialogResult.OK Then Text3.Text = dlg.FileName
        End Using
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Using dlg As New FolderBrowserDialog
            If dlg.ShowDialog() = DialogResult.OK Then Text4.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "Pictures (*.bmp;*.jpg;*.gif;*.png)|*.bmp;*.jpg;*.gif;*.png"
            If dlg.ShowDialog() = DialogResult.OK Then Text5.Text = dlg.FileName
        End Using
    End Sub

    ''' <summary>
    ''' Saves the row. The database path must name an existing .db3 file (or be "none"), as
    ''' Form1_Load accepts at the next start; the backup folder must exist (or be "none"). Register,
    ''' location, logo, auto-complete and printing off take effect at once; printing on again and a
    ''' new database path at the next start, when Form1_Load checks the printers and the path.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Call Pause(0.04)
        Button19.Top = Button19.Top - 1

        If Trim(Text3.Text) <> "none" And Not (Microsoft.VisualBasic.Right(Trim(Text3.Text), 4) = ".db3" And FExists(Trim(Text3.Text))) Then
            MsgBox("The database path must name an existing .db3 file!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If Trim(Text4.Text) <> "none" And Not DirExists(Trim(Text4.Text)) Then
            MsgBox("The backup folder cannot be found!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If Trim(Text5.Text) = "" Then Text5.Text = "none"

        Call OpenSetup()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("UPDATE " & TableString & " SET register = @register, location = @location, databasepath = @databasepath, backup1 = @backup1, logo = @logo, printeroff = @printeroff, custinfo = @custinfo, autocomplete = @autocomplete", cn)
        cmd.Parameters.AddWithValue("@register", Trim(Text1.Text))
        cmd.Parameters.AddWithValue("@location", Trim(Text2.Text))
        cmd.Parameters.AddWithValue("@databasepath", Trim(Text3.Text))
        cmd.Parameters.AddWithValue("@backup1", Trim(Text4.Text))
        cmd.Parameters.AddWithValue("@logo", Trim(Text5.Text))
        cmd.Parameters.AddWithValue("@printeroff", CheckBox1.Checked)
        cmd.Parameters.AddWithValue("@custinfo", CheckBox2.Checked)
        cmd.Parameters.AddWithValue("@autocomplete", CheckBox3.Checked)
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()

        register = Trim(Text1.Text)
        location1 = Trim(Text2.Text)
        logo = Trim(Text5.Text)
        If CheckBox1.Checked Then printeroff = True
        AutoCompleteSetting = CheckBox3.Checked
        AutoComplete = CheckBox3.Checked
        MsgBox("The settings were saved. A new database path, and printing turned on again, take effect at the next start.", MsgBoxStyle.Information, "Main Setup")
    End Sub
End Class
