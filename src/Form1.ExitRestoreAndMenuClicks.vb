Imports System.Data.SQLite
Imports System.Drawing.Color
Imports System.IO

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A main menu button click, where the button's colour is its only state. ForeColor White on
    ''' this button means its sub-menu should now be opened, so ClickSubMenuButton24 runs. Every
    ''' other main button whose ForeColor is WhiteSmoke is passed to its ShowSubMenu routine. Quick
    ''' buttons and modifiers are refreshed last, after the menu colours have settled.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click

        'Toggle Button Move
        Button24.Top = Button24.Top + 1
        ' The button drops one pixel, waits through Pause(0.04F), then moves back, which gives a
        ' pressed look before any menu work starts.
        Pause(0.04F)
        Button24.Top = Button24.Top - 1

        ' Set before the sub-menu routine so it already holds this button's text when that routine
        ' and the refresh calls at the end run.
        MainSubMenu = Button24.Text
        ' Bare White resolves through the Imports of System.Drawing.Color. A button that is not
        ' White skips its own sub-menu call, and only the other buttons are checked.
        If Button24.ForeColor = White Then
            ClickSubMenuButton24()
        End If

        'Change Other Command Buttons to Off
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()
        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()
        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()
        End If
        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()
        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()
        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()
        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()
        End If

        ' The refreshes run once per click, whichever branches above were taken.
        Call RefreshQuickButtons()
        Call RefreshModifiers()

    End Sub

    ''' <summary>
    ''' Mirrors Button24_Click for Button23, with the same pressed effect and the same colour test.
    ''' The other seven main buttons, Button24 among them, are checked for WhiteSmoke.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        'Toggle Button Move
        Button23.Top = Button23.Top + 1
        Call Pause(0.04F)
        Button23.Top = Button23.Top - 1

        MainSubMenu = Button23.Text
        If Button23.ForeColor = Color.White Then
            ClickSubMenuButton23()
        End If

        'Change Other Command Buttons to Off
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()
        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()
        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()
        End If
        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()
        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()
        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()
        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()
        End If

        Call RefreshQuickButtons()
        Call RefreshModifiers()

    End Sub

    ''' <summary>
    ''' Opens Form20 after a two-step permission check on the logged-in password LogIn. Step one
    ''' passes when an Employee row has EmpPass equal to LogIn and pass4 true. Step two passes when
    ''' managerpass in the first setup row equals LogIn. Either step alone sets result, so the
    ''' manager password opens every screen guarded this way.
    ''' </summary>
    Public Sub cp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cp.Click

        Call OpenEmployee()
        result = False

        Dim conn As New SQLiteConnection(SQLConnectionString)
        ' LogIn and the flag value go in as parameters; only the column name, pass4 here, picks
        ' which right is checked.
        Dim cmd As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass4 = @pass", conn)
        Dim reader As SQLiteDataReader
        Dim table As DataTable
        Dim rowView As DataRowView

        cmd.Parameters.AddWithValue("@LogIn", LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        ' Any number of matching employee rows above zero grants access; zero rows leave result
        ' False for the manager test below.
        If BindingSource1.Count > 0 Then
            result = True
        End If

        reader.Close()
        conn.Close()

        ' Switches to the setup table; the query on the next lines is built from SqlCommandString
        ' and TableString as they stand after this call.
        Call OpenSetupNT()

        conn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        ' Only the first setup row is compared, and a match here grants access even when the
        ' employee lookup found nothing.
        If rowView.Row.Item("managerpass") = LogIn Then
            result = True
        End If

        reader.Close()
        conn.Close()

        If result = True Then

            Call Form20.Show()
            Call Form20.Activate()

        Else

            ' Shown when neither the employee flag nor the manager password matched; no form is
            ' opened.
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")

        End If


    End Sub

    ''' <summary>
    ''' Same two-step check as cp_Click, using the pass11 column, and it opens Form25.
    ''' </summary>
    Public Sub cstrep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cstrep.Click

        Call OpenEmployee()
        result = False

        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass11 = @pass", conn)
        Dim reader As SQLiteDataReader
        Dim table As DataTable
        Dim rowView As DataRowView

        cmd.Parameters.AddWithValue("@LogIn", LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        If BindingSource1.Count > 0 Then
            result = True
        End If

        reader.Close()
        conn.Close()

        Call OpenSetupNT()

        conn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        If rowView.Row.Item("managerpass") = LogIn Then
            result = True
        End If

        reader.Close()
        conn.Close()

        If result = True Then

            Call Form25.Show()
            Call Form25.Activate()

        Else

            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")

        End If


    End Sub

    Private Sub DataGridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.Click

        If DataGridView1.RowCount > 0 Then
            ' Text6 shows the 1-based number of the current row, so clicking the third row (Index
            ' 2) sets it to "3". An empty grid leaves Text6 as it was.
            Text6.Text = DataGridView1.CurrentRow.Index + 1
            Text6.Text = Trim(Text6.Text)
        End If
        Text1.Focus()

    End Sub

    ''' <summary>
    ''' Same two-step check as cp_Click, using the pass5 column, and it opens Form16. LogIn is
    ''' reached here through Module1.
    ''' </summary>
    Public Sub et_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles et.Click

        Call OpenEmployee()
        result = False

        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass5 = @pass", conn)
        Dim reader As SQLiteDataReader
        Dim table As DataTable
        Dim rowView As DataRowView

        cmd.Parameters.AddWithValue("@LogIn", Module1.LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        If BindingSource1.Count > 0 Then
            result = True
        End If

        reader.Close()
        conn.Close()

        Call OpenSetupNT()

        conn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        If rowView.Row.Item("managerpass") = LogIn Then
            result = True
        End If

        reader.Close()
        conn.Close()

        If result = True Then
            Call Form16.Show()
            Call Form16.Activate()
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If


    End Sub

    ''' <summary>
    ''' Runs on exit and closes the other forms first. It then reads the backup and database paths
    ''' from the setup row, runs Button7's handler and hides this form. After that it returns every
    ''' item in the sales grid table to inventory stock, trims old backups and copies the database
    ''' to a new timestamped backup, then closes this form. RestoreData also calls it, so all of
    ''' this happens before any restore.
    ''' </summary>
    Sub ext_Click()

        Call CloseAllFormsBut1()
        Call OpenSetup()

        ' Both paths are read now, straight after OpenSetup. Each later OpenSalesGrid or
        ' OpenInventory call is followed by a query built from SqlCommandString and TableString,
        ' so setup values must be taken first.
        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString, conn)
        Dim reader As SQLiteDataReader
        Dim table As DataTable
        Dim rowView As DataRowView
        Dim stBackupFilePath As String
        Dim stDatabaseFilePath As String

        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current

        ' Ensures a trailing backslash so file names can be appended directly. "D:\bak" becomes
        ' "D:\bak\", and a setting of "none" becomes "none\", which is the form tested before the
        ' backup.
        If Microsoft.VisualBasic.Right(rowView.Row.Item("backup1"), 1) <> "\" Then
            stBackupFilePath = rowView.Row.Item("backup1") & "\"
        Else
            stBackupFilePath = rowView.Row.Item("backup1")
        End If


        ' Full path of the database file; a value of "none" skips the backup.
        stDatabaseFilePath = rowView.Row.Item("databasepath")

        reader.Close()
        conn.Close()

        Call Button7_Click(Button7, New System.EventArgs())

        ' The form is hidden here and closed at the end: under Mono no message box shows and the
        ' program does not end once the main form is closed before the backup's messages.
        Hide()

        'Delete All From Sales Temporary
        Dim fin As Boolean = False
        Dim slid As String
        Dim qty As Single
        ' Each pass takes the first row of the sales grid table, deletes every row with its
        ' itemid, and returns the total qty of those rows to inventory. The loop stops on the first pass that
        ' finds the table empty, so an empty table costs one query.
        Do Until fin = True

            Call OpenSalesGrid()
            conn = New SQLiteConnection(SQLConnectionString)
            cmd = New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            reader = cmd.ExecuteReader
            table = New DataTable(TableString)
            table.Load(reader)
            BindingSource1.DataSource = table
            rowView = BindingSource1.Current
            If BindingSource1.Count > 0 Then
                slid = rowView.Row.Item("itemid")
                Dim cmd4 As New SQLiteCommand("SELECT SUM(qty) FROM " & TableString & " WHERE itemid = @itemid", conn)
                cmd4.Parameters.AddWithValue("@itemid", slid)
                qty = cmd4.ExecuteScalar
                ' TableString is concatenated because a table name cannot be a parameter, while
                ' itemid stays a parameter.
                Dim cmd3 As New SQLiteCommand("DELETE FROM " & TableString & " WHERE itemid = @itemid", conn)
                cmd3.Parameters.AddWithValue("@itemid", slid)
                cmd3.ExecuteNonQuery()
                fin = False
            Else
                fin = True
            End If
            reader.Close()
            conn.Close()
            ' Inventory is updated on a new connection after the sales connection closes, using
            ' the slid and qty saved from the deleted rows.
            If fin = False Then
                Call OpenInventory()
                conn = New SQLiteConnection(SQLConnectionString)
                cmd = New SQLiteCommand(SqlCommandString, conn)
                conn.Open()
                reader = cmd.ExecuteReader
                table = New DataTable(TableString)
                table.Load(reader)
                BindingSource1.DataSource = table
                rowView = BindingSource1.Current
                ' Only inventory rows with dtq = 0 get the stock back. An item whose dtq is not 0
                ' leaves the sales table with no stock change.
                Dim cmd2 As New SQLiteCommand("UPDATE " & TableString & " SET stock = stock + @qty WHERE itemid = @itemid and dtq= 0", conn)
                cmd2.Parameters.AddWithValue("@qty", qty)
                cmd2.Parameters.AddWithValue("@itemid", slid)
                cmd2.ExecuteNonQuery()
                reader.Close()
                conn.Close()
            End If

        Loop

        ' Both settings must differ from "none" and the backup folder must exist. Otherwise the
        ' destination error shows and no file is copied or deleted.
        If stBackupFilePath <> "none\" And stDatabaseFilePath <> "none" And DirExists(stBackupFilePath) Then

            ' Lists every .db3 file in the backup folder. A folder with none gives an empty array,
            ' whose UBound is -1, so the counting loop does nothing.
            Dim filesToBackup() As String = Directory.GetFiles(stBackupFilePath, "*.db3")
            Dim count As Integer
            Dim backupCount As Integer
            For count = LBound(filesToBackup) To UBound(filesToBackup)
                ' A backup name is "RM_Backup_" (10 characters), then yyyyMMdd (8), "_" (1),
                ' HHmmss (6) and ".db3" (4), 29 in all. The last 29 characters of the path must
                ' therefore start with the prefix, and other .db3 files are neither counted nor
                ' deleted.
                If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(filesToBackup(count), 29), 10) = "RM_Backup_" Then
                    backupCount = backupCount + 1
                End If
            Next
            Dim endcount As Integer
            ' Pruning starts only above 50 backups. For example, 53 backups give endcount 2, so
            ' indexes 0 to 2 are deleted, leaving 50, and the copy below then adds one.
            If backupCount > 50 Then
                Dim deletestart As Integer
                Dim orderedFilesToDelete(backupCount - 1) As String
                Dim MyNumber As Integer
                For count = LBound(filesToBackup) To UBound(filesToBackup)
                    If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(filesToBackup(count), 29), 10) = "RM_Backup_" Then
                        orderedFilesToDelete(MyNumber) = filesToBackup(count)
                        MyNumber = MyNumber + 1
                    End If
                Next
                ' The timestamp in each name is fixed width with the year first, and all paths
                ' share one folder. Sorting therefore puts the oldest backups at the lowest
                ' indexes, which are the ones deleted.
                Array.Sort(orderedFilesToDelete)
                deletestart = 0
                endcount = backupCount - 51
                For count = deletestart To endcount
                    Kill(orderedFilesToDelete(count))
                Next
            End If

            'File Copy
            Dim stFileName As String
            Dim stFullDatabasePath As String
            Dim stFileNameBackup As String
            stFileName = Microsoft.VisualBasic.Right(stDatabaseFilePath, 6)
            ' The last six characters, the length of "rm.db3", are the file name as databasepath
            ' spells it, so the file copied is the database even where names are case-sensitive.
            ' For example, "D:\data\RM.db3" gives "D:\data\" and "RM.db3".
            stFullDatabasePath = Microsoft.VisualBasic.Left(stDatabaseFilePath, Len(stDatabaseFilePath) - Len(stFileName))
            ' The date part and the time part come from two separate reads of Now.
            stFileNameBackup = "RM_Backup_" & System.DateTime.Now.ToString("yyyyMMdd") & "_" & System.DateTime.Now.ToString("HHmmss") & ".db3"
            ' A missing database file shows its own message, by which point the pruning above has
            ' already run.
            If FExists(stFullDatabasePath & stFileName) Then
                FileCopy(stFullDatabasePath & stFileName, stBackupFilePath & stFileNameBackup)
            Else
                MsgBox("Your assigned database path and/or file name is invalid!" & vbCrLf & "The backup was not performed!", MsgBoxStyle.Critical, "Backup Error")
            End If

        Else
            MsgBox("Your assigned backup destination path is invalid!" & vbCrLf & "The backup was not performed!", MsgBoxStyle.Critical, "Backup Error")
        End If
        Close()

    End Sub

    ''' <summary>
    ''' Runs ext_Click in full first, which returns held stock, closes this form and takes a fresh
    ''' backup, and only then copies RestoreFilePath over DatabaseFilePath. The folder checked is
    ''' DatabaseFilePath minus its last six characters, so "D:\data\rm.db3" gives "D:\data\".
    ''' </summary>
    Sub RestoreData(ByVal RestoreFilePath As String, ByVal DatabaseFilePath As String)

        Call ext_Click()

        ' A missing restore file leaves the database unchanged, though the exit steps and the
        ' backup have already run.
        If FExists(RestoreFilePath) Then

            'File Copy
            If DirExists(Microsoft.VisualBasic.Left(DatabaseFilePath, Len(DatabaseFilePath) - 6)) Then
                FileCopy(RestoreFilePath, DatabaseFilePath)
            Else
                MsgBox("Your assigned database destination path is invalid!" & vbCrLf & "The restore was not performed!", MsgBoxStyle.Critical, "Backup Error")
            End If

        Else
            MsgBox("Your assigned restore path and/or file name is invalid!" & vbCrLf & "The restore was not performed!", MsgBoxStyle.Critical, "Backup Error")
        End If

    End Sub

    ''' <summary>
    ''' Same two-step check as cp_Click, using the pass10 column, and it opens Form2.
    ''' </summary>
    Public Sub FInv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FInv.Click

        Call OpenEmployee()
        result = False

        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass10 = @pass", conn)
        Dim reader As SQLiteDataReader
        Dim table As DataTable
        Dim rowView As DataRowView

        cmd.Parameters.AddWithValue("@LogIn", LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        If BindingSource1.Count > 0 Then
            result = True
        End If

        reader.Close()
        conn.Close()

        Call OpenSetupNT()

        conn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        If rowView.Row.Item("managerpass") = LogIn Then
            result = True
        End If

        reader.Close()
        conn.Close()

        If result = True Then

            Call Form2.Show()
            Call Form2.Activate()

        Else

            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")

        End If

    End Sub

    Sub hlp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hlp.Click
        ' Passes the support web address to Process.Start, so the system's default handler for
        ' links opens it.
        System.Diagnostics.Process.Start("https://support.vendor.example/support")
    End Sub

    Private Sub ImgUnChk3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk3.Click
        ' Shows the checked image in place of the unchecked one, then returns focus to Text1.
        ImgUnChk3.Visible = False
        ImgChk3.Visible = True
        Text1.Focus()
    End Sub

    ''' <summary>
    ''' The four ImgOpt/ImgUnOpt picture pairs act as one radio group. Clicking an unselected image
    ''' shows its selected image and hides the other three selected images, so exactly one ImgOpt is
    ''' visible afterwards.
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click
        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        ImgOpt3.Visible = False
        ImgUnOpt3.Visible = True
        ImgOpt4.Visible = False
        ImgUnOpt4.Visible = True
        Text1.Focus()
    End Sub

    Private Sub ImgUnOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt2.Click
        ImgUnOpt2.Visible = False
        ImgOpt2.Visible = True
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
        ImgOpt3.Visible = False
        ImgUnOpt3.Visible = True
        ImgOpt4.Visible = False
        ImgUnOpt4.Visible = True
        Text1.Focus()
    End Sub

    Private Sub ImgUnOpt3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt3.Click
        ImgUnOpt3.Visible = False
        ImgOpt3.Visible = True
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
        ImgOpt4.Visible = False
        ImgUnOpt4.Visible = True
        Text1.Focus()
    End Sub

    ''' <summary>
    ''' The last member of the group, following the same swap as the three handlers above.
    ''' </summary>
    Private Sub ImgUnOpt4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt4.Click
        ImgUnOpt4.Visible = False
        ImgOpt4.Visible = True
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        ImgOpt3.Visible = False
        ImgUnOpt3.Visible = True
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
        Text1.Focus()
    End Sub

    Private Sub LblCom10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom10.Click
        ' The LblCom and PicCom handlers forward to the matching ImgCom handler with the ImgCom
        ' control as sender, so the image, its label and its picture behave alike.
        ImgCom10_Click(ImgCom10, New System.EventArgs())
    End Sub

    Private Sub LblCom11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom11.Click
        ImgCom11_Click(ImgCom11, New System.EventArgs())
    End Sub

    Private Sub LblCom12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom12.Click
        ImgCom12_Click(ImgCom12, New System.EventArgs())
    End Sub

    Private Sub LblCom14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom14.Click
        ImgCom14_Click(ImgCom14, New System.EventArgs())
    End Sub

    Private Sub LblCom15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom15.Click
        ImgCom15_Click(ImgCom15, New System.EventArgs())
    End Sub

    Private Sub LblCom16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom16.Click
        ImgCom16_Click(ImgCom16, New System.EventArgs())
    End Sub

    Private Sub LblCom17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom17.Click
        ImgCom17_Click(ImgCom17, New System.EventArgs())
    End Sub

    Private Sub LblCom5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom5.Click
        ImgCom5_Click(ImgCom5, New System.EventArgs())
    End Sub

    Private Sub LblCom6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom6.Click
        ImgCom6_Click(ImgCom6, New System.EventArgs())
    End Sub

    Private Sub LblCom7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom7.Click
        ImgCom7_Click(ImgCom7, New System.EventArgs())
    End Sub

    Private Sub LblCom8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblCom8.Click
        ImgCom8_Click(ImgCom8, New System.EventArgs())
    End Sub

    Sub MLS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MLS.Click

        'Show Form
        Call Form64.Show()
        Call Form64.Activate()

    End Sub

    Private Sub PicCom5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom5.Click
        ImgCom5_Click(ImgCom5, New System.EventArgs())
    End Sub

    Private Sub PicCom6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom6.Click
        ImgCom6_Click(ImgCom6, New System.EventArgs())
    End Sub

    Private Sub PicCom7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom7.Click
        ImgCom7_Click(ImgCom7, New System.EventArgs())
    End Sub

    Private Sub PicCom8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom8.Click
        ImgCom8_Click(ImgCom8, New System.EventArgs())
    End Sub

    Private Sub PicCom10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom10.Click
        ImgCom10_Click(ImgCom10, New System.EventArgs())
    End Sub

    Private Sub PicCom11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom11.Click
        ImgCom11_Click(ImgCom11, New System.EventArgs())
    End Sub

    Private Sub PicCom12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom12.Click
        ImgCom12_Click(ImgCom12, New System.EventArgs())
    End Sub

    Private Sub PicCom14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom14.Click
        ImgCom14_Click(ImgCom14, New System.EventArgs())
    End Sub

    Private Sub PicCom15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom15.Click
        ImgCom15_Click(ImgCom15, New System.EventArgs())
    End Sub

    Private Sub PicCom16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom16.Click
        ImgCom16_Click(ImgCom16, New System.EventArgs())
    End Sub

    Private Sub PicCom17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom17.Click
        ImgCom17_Click(ImgCom17, New System.EventArgs())
    End Sub

    'Reprint Last Invoice
    Public Sub PLI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PLI.Click
        ' The local result here hides the form's result field, so reprinting never changes the
        ' permission state.
        Dim conn As SQLiteConnection
        Dim cmd As SQLiteCommand
        Dim inum As String
        Dim result As Boolean

        ' With no printer installed, the handler does nothing and shows no message.
        If Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printers.Count > 0 Then
            AutoReprint = True
            Call OpenInvoice()
            conn = New SQLiteConnection(SQLConnectionString)
            ' Reads the highest invoiceid from the table that OpenInvoice selects, through a
            ' single scalar query.
            cmd = New SQLiteCommand("SELECT MAX(invoiceid) FROM " & TableString, conn)
            conn.Open()
            Dim maxInvoice As Object = cmd.ExecuteScalar
            ' An empty invoice table makes MAX return DBNull, which leaves inum as Nothing. VB
            ' compares a Nothing string as equal to "", so the test below fails and the
            ' no-invoices message shows.
            If Not IsDBNull(maxInvoice) Then
                inum = maxInvoice
            End If
            conn.Close()
            Dim invoiceid As String
            invoiceid = inum
            ' AndAlso keeps the numeric comparison from running on an empty value, and a highest
            ' id of 0 also counts as no invoice.
            If inum <> "" AndAlso inum > 0 Then
                result = True
            End If
            If result = True Then

                ' Form15 stays hidden while its controls are set. Its Button25 and Button17
                ' handlers then run in that order, with Text1 holding the invoice id.
                Call Form15.Hide()
                Form15.Frame1.Visible = False
                Form15.Button2.Visible = False
                Form15.Button3.Visible = False
                Form15.Text1.Text = invoiceid
                Call Form15.Button25_Click(Nothing, New System.EventArgs())
                ' ForcedReprint is True only for the duration of the Button17 call and is reset
                ' straight after it.
                ForcedReprint = True
                Call Form15.Button17_Click(Nothing, New System.EventArgs())
                ForcedReprint = False

            Else

                MsgBox("There were no invoices found, so the 'last invoice' does not exist and cannot be printed!", MsgBoxStyle.Critical, "Error")

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same two-step check as cp_Click, using the pass12 column, and it opens Form60.
    ''' </summary>
    Public Sub rds_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rds.Click

        Call OpenEmployee()
        result = False

        Dim conn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", conn)
        Dim reader As SQLiteDataReader
        Dim table As DataTable
        Dim rowView As DataRowView

        cmd.Parameters.AddWithValue("@LogIn", LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        If BindingSource1.Count > 0 Then
            result = True
        End If

        reader.Close()
        conn.Close()

        Call OpenSetupNT()

        conn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        reader = cmd.ExecuteReader
        table = New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        rowView = BindingSource1.Current
        If rowView.Row.Item("managerpass") = LogIn Then
            result = True
        End If

        reader.Close()
        conn.Close()

        If result = True Then

            Call Form60.Show()
            Call Form60.Activate()

        Else

            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")

        End If


    End Sub

    Private Sub Form1_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.GotFocus
        ' Whenever the form itself takes focus, input moves to Text1, as at the end of the grid,
        ' option and check handlers.
        Text1.Focus()
    End Sub

End Class
