Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Imaging
Imports System.IO.Ports
Imports System.Management
Imports System.Security.Cryptography
Imports System.Data.SQLite

Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens Form41 only if the employee whose EmpPass equals LogIn has the pass12 flag set, or if
    ''' LogIn matches the manager password; otherwise it shows "Access Denied!".
    ''' </summary>
    Sub rss_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rss.Click
        OpenEmployee()
        Result = False
        Dim SQLiteConn As New SQLiteConnection(SQLConnectionString)
        Dim SQLiteReader As SQLiteDataReader
        Dim DBDT As DataTable
        ' A row matches only when both EmpPass equals LogIn and the pass12 flag column equals
        ' True, so a known employee without that flag returns no rows.
        Dim SQLiteCmd = New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", SQLiteConn)
        SQLiteCmd.Parameters.AddWithValue("@LogIn", LogIn)
        SQLiteCmd.Parameters.AddWithValue("@pass", True)
        SQLiteConn.Open()
        SQLiteReader = SQLiteCmd.ExecuteReader()
        DBDT = New DataTable(TableString)
        DBDT.Load(SQLiteReader)
        BindingSource1.DataSource = DBDT
        Dim rowView As DataRowView = BindingSource1.Current
        ' Any returned row grants access; the row's contents are never read.
        If BindingSource1.Count > 0 Then
            Result = True
        End If
        SQLiteReader.Close()
        SQLiteConn.Close()
        OpenSetupNT()
        ' The second check runs whatever query SqlCommandString holds after OpenSetupNT, on a
        ' fresh connection, and reads only the first row through BindingSource1.Current.
        SQLiteConn = New SQLiteConnection(SQLConnectionString)
        SQLiteCmd = New SQLiteCommand(SqlCommandString, SQLiteConn)
        SQLiteConn.Open()
        SQLiteReader = SQLiteCmd.ExecuteReader()
        DBDT = New DataTable(TableString)
        DBDT.Load(SQLiteReader)
        BindingSource1.DataSource = DBDT
        rowView = BindingSource1.Current
        ' This check can only set Result to True, never clear it, so access is granted when either
        ' the employee flag or the manager password matches.
        If rowView.Row("managerpass") = LogIn Then
            Result = True
        End If
        SQLiteReader.Close()
        SQLiteConn.Close()
        ' The form comes from My.Forms, so repeated successful clicks show and activate the same
        ' default instance rather than opening new windows.
        If Result = True Then
            Dim eForm41 As Form41 = My.Forms.Form41
            eForm41.Show()
            eForm41.Activate()
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub
    ''' <summary>
    ''' Follows the same two-step check as rss_Click, but tests the pass7 flag and opens Form10.
    ''' </summary>
    Sub scrt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles scrt.Click
        OpenEmployee()
        Result = False
        Dim SQLiteConn As New SQLiteConnection(SQLConnectionString)
        Dim SQLiteReader As SQLiteDataReader
        Dim DBDT As DataTable
        Dim SQLiteCmd = New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass7 = @pass", SQLiteConn)
        SQLiteCmd.Parameters.AddWithValue("@LogIn", LogIn)
        SQLiteCmd.Parameters.AddWithValue("@pass", True)
        SQLiteConn.Open()
        SQLiteReader = SQLiteCmd.ExecuteReader()
        DBDT = New DataTable(TableString)
        DBDT.Load(SQLiteReader)
        BindingSource1.DataSource = DBDT
        Dim rowView As DataRowView = BindingSource1.Current
        If BindingSource1.Count > 0 Then
            Result = True
        End If
        SQLiteReader.Close()
        SQLiteConn.Close()
        OpenSetupNT()
        SQLiteConn = New SQLiteConnection(SQLConnectionString)
        SQLiteCmd = New SQLiteCommand(SqlCommandString, SQLiteConn)
        SQLiteConn.Open()
        SQLiteReader = SQLiteCmd.ExecuteReader()
        DBDT = New DataTable(TableString)
        DBDT.Load(SQLiteReader)
        BindingSource1.DataSource = DBDT
        rowView = BindingSource1.Current
        If rowView.Row("managerpass") = LogIn Then
            Result = True
        End If
        SQLiteReader.Close()
        SQLiteConn.Close()
        If Result = True Then
            Dim eForm10 As Form10 = My.Forms.Form10
            eForm10.Show()
            eForm10.Activate()
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub
    ''' <summary>
    ''' Opens Form19 with no permission or manager-password check and puts the cursor in its Text1
    ''' box.
    ''' </summary>
    Sub tc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tc.Click
        Dim eForm19 As Form19 = My.Forms.Form19
        eForm19.Show()
        eForm19.Activate()
        eForm19.Text1.Focus()
    End Sub
    ''' <summary>
    ''' Follows the same two-step check as rss_Click, but tests the pass8 flag and opens Form18.
    ''' </summary>
    Sub tct_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tct.Click
        OpenEmployee()
        Result = False
        Dim SQLiteConn As New SQLiteConnection(SQLConnectionString)
        Dim SQLiteReader As SQLiteDataReader
        Dim DBDT As datatable
        Dim SQLiteCmd = New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass8 = @pass", SQLiteConn)
        SQLiteCmd.Parameters.AddWithValue("@LogIn", LogIn)
        SQLiteCmd.Parameters.AddWithValue("@pass", True)
        SQLiteConn.Open()
        SQLiteReader = SQLiteCmd.ExecuteReader()
        DBDT = New DataTable(TableString)
        DBDT.Load(SQLiteReader)
        BindingSource1.DataSource = DBDT
        Dim rowView As DataRowView = BindingSource1.Current
        If BindingSource1.Count > 0 Then Result = True
        SQLiteReader.Close()
        SQLiteConn.Close()
        OpenSetupNT()
        SQLiteConn = New SQLiteConnection(SQLConnectionString)
        SQLiteCmd = New SQLiteCommand(SqlCommandString, SQLiteConn)
        SQLiteConn.Open()
        SQLiteReader = SQLiteCmd.ExecuteReader()
        DBDT = New DataTable(TableString)
        DBDT.Load(SQLiteReader)
        BindingSource1.DataSource = DBDT
        rowView = BindingSource1.Current
        If rowView.Row("managerpass") = LogIn Then Result = True
        SQLiteReader.Close()
        SQLiteConn.Close()
        If Result = True Then
            Dim eForm18 As Form18 = My.Forms.Form18
            eForm18.Show()
            eForm18.Activate()
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub
    ''' <summary>
    ''' Completes an item code as the user types by appending the rest of the first matching ItemID
    ''' and selecting it, so further typing replaces the suggestion.
    ''' </summary>
    Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        If AutoComplete = True Then
            ' The flag is cleared before Text1.Text is changed below, because that change raises
            ' TextChanged again; the nested call then skips the lookup instead of recursing.
            AutoComplete = False
            If Trim(Text1.Text) <> "" Then
                OpenInventory()
                Dim n, ln1, ln2 As Short
                Dim SQLiteConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLiteReader As SQLiteDataReader
                Dim DBDT As DataTable
                Dim SQLiteCmd = New SQLiteCommand("SELECT * FROM Inventory WHERE ItemID LIKE @Text1 ORDER BY ItemID", SQLiteConn)
                ' The typed text followed by % makes LIKE a prefix match, and ORDER BY ItemID
                ' makes the first row the alphabetically lowest matching code.
                SQLiteCmd.Parameters.AddWithValue("@Text1", Text1.Text & "%")
                SQLiteConn.Open()
                SQLiteReader = SQLiteCmd.ExecuteReader()
                DBDT = New DataTable(TableString)
                DBDT.Load(SQLiteReader)
                BindingSource1.DataSource = DBDT
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    Dim rowView As DataRowView = BindingSource1.Current
                    ln1 = Len(rowView.Row("ItemID"))
                    ln2 = Len(Text1.Text)
                    ' Number of characters still to supply. For example, typed "AB" with first
                    ' match "ABC123" gives ln1 = 6, ln2 = 2 and n = 4.
                    n = ln1 - ln2
                    ' Only the tail of the ItemID is appended, so the characters the user typed
                    ' are kept as they are. In the example, Right("ABC123", 4) is "C123" and the
                    ' box becomes "ABC123".
                    Text1.Text = Text1.Text & Strings.Right(rowView.Row("ItemID"), n)
                    ' Selects the appended tail; in the example, start 2 with length 4 highlights
                    ' "C123".
                    Text1.SelectionStart = ln2
                    Text1.SelectionLength = n
                End If
                SQLiteReader.Close()
                SQLiteConn.Close()
            End If
        End If
        ' Re-arms completion only when AutoCompleteSetting is on. The nested event from the Text
        ' change also reaches this line, so the outer call finishes with the flag restored either
        ' way.
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
End Class
