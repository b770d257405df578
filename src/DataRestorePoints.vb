' Lists the backup databases found in this station's backup folder and passes the chosen one,
' together with the database path, to Form1.RestoreData. The load handler reads both paths from
' the first Setup row into two fields. The Restore button later joins the folder with the chosen
' file name, since the list holds only file names.
Imports System.Data.SQLite

Partial Friend Class DataRestorePoints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Data Restore Points: the backups the exit backup (Form1.ext_Click) writes into this
    ''' station's backup folder (Setup.backup1) as RM_Backup_yyyyMMdd_HHmmss.db3, newest first.
    ''' Restore hands the chosen one to Form1.RestoreData, which closes the program, backs up the
    ''' database once more and copies the restore point over the database at Setup.databasepath.
    ''' </summary>
    Private BackupFolder As String
    ''' <summary>
    ''' Read from the same Setup row as BackupFolder; if Setup has no row, both fields stay Nothing.
    ''' </summary>
    Private DatabaseFile As String

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Moves the button down and back around a Pause(0.04), for a pressed look.
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub DataRestorePoints_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)

        Call OpenSetup()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        ' The query text is whatever SqlCommandString holds after OpenSetup; LIMIT 1 reads only
        ' the first Setup row.
        Dim cmd As New SQLiteCommand(SqlCommandString & " LIMIT 1", cn)
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        If dr.Read Then
            BackupFolder = dr("backup1").ToString
            DatabaseFile = dr("databasepath").ToString
        End If
        dr.Close()
        cn.Close()
        ' Makes folder & file name a full path, for example "C:\Backups" becomes "C:\Backups\". An
        ' empty or Nothing folder becomes just "\".
        If Microsoft.VisualBasic.Right(BackupFolder, 1) <> "\" Then BackupFolder = BackupFolder & "\"

        Dim Names As New List(Of String)
        If DirExists(BackupFolder) Then
            For Each f As String In IO.Directory.GetFiles(BackupFolder, "RM_Backup_*.db3")
                Names.Add(IO.Path.GetFileName(f))
            Next
        End If
        ' Every name has the same prefix followed by fixed-width timestamp digits, so alphabetical
        ' order is time order; reversing it puts the latest first.
        Names.Sort()
        Names.Reverse()
        ListBox1.Items.AddRange(Names.ToArray)
        If Names.Count = 0 Then
            Label1.Text = "There are no restore points in the backup folder " & BackupFolder
        Else
            Label1.Text = "Restore points in " & BackupFolder & ": choose one to restore."
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        ' SelectedIndex is -1 while nothing is chosen.
        If ListBox1.SelectedIndex < 0 Then
            MsgBox("Please choose a restore point!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' Only the exact answer string "vbYes" goes on; any other answer leaves the data as it is.
        If msgboxYN("The data will be put back as it was at " & ListBox1.Text & "; what was entered since is lost." & vbCrLf & "The program closes first, after backing up the present data. Continue?", "Yes", "No", False) <> "vbYes" Then Exit Sub
        Form1.RestoreData(BackupFolder & ListBox1.Text, DatabaseFile)
    End Sub
End Class
